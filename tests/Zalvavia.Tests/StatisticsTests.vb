''' <summary>The sales statistics and the debt statement, listed and printed.</summary>
Public Class StatisticsTests
    ''' <summary>
    ''' Starts from a fresh database with two customers, four sales slips and three debt rows for
    ''' KH001; slip 00004 and the debt row of 03/05/2025 fall in 2025, so the March 2026 ranges
    ''' below leave them out.
    ''' </summary>
    Private Shared Sub Seed()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH001',N'Bình',N'Huế',N'',''),(N'KH002',N'An',N'Vinh',N'','')")
        Db.Exec("insert into tbl_phieubanhang values(N'00001','03/10/2026 09:00:00',N'Công nợ',100000,0,40000,60000,N'KH001',0)," &
                "(N'00002','03/12/2026 10:00:00',N'Tiền mặt',-20000,60000,0,40000,N'KH001',1)," &
                "(N'00003','04/05/2026 11:00:00',N'Tiền mặt',50000,0,50000,0,N'KH002',0)," &
                "(N'00004','03/20/2025 09:00:00',N'Tiền mặt',30000,0,30000,0,N'KH001',0)")
        Db.Exec("insert into tbl_congnoban values('03/10/2026 09:00:00',N'KH001',100000,0,0,40000,60000)," &
                "('03/12/2026 10:00:00',N'KH001',0,20000,60000,0,40000),('03/05/2025 09:00:00',N'KH001',50000,0,0,50000,0)")
    End Sub

    ''' <summary>
    ''' Registers a handler for the next modal frmIn before the caller clicks print. The handler
    ''' gathers the texts of every page of the report of type T and closes the preview. The returned
    ''' list is empty until that click has shown the preview.
    ''' </summary>
    Private Shared Function Printed(Of T As DevExpress.XtraReports.UI.XtraReport)() As List(Of String)
        Dim texts As New List(Of String)
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   texts.AddRange(CType(p.DocumentViewer1.DocumentSource, T).Pages.SelectMany(Function(pg) pg.Texts))
                                   p.Close()
                               End Sub)
        Return texts
    End Function

    <Fact>
    Public Sub SalesAreListedBySortCustomerAndDateAndPrinted()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmThongkeBanhang
                   f.Show()
                   f.dTungay.EditValue = #3/1/2026#
                   f.dDenngay.EditValue = #3/31/2026#
                   ' With the default filter, the March 2026 range shows one slip, not both of
                   ' KH001's. Slip 00002 is the one that differs in its last column (1 against 0).
                   f.cmdXem.PerformClick()
                   Assert.Equal(1, f.GridView1.RowCount)
                   f.rdoAll.Checked = True
                   f.cmdXem.PerformClick()
                   Assert.Equal(2, f.GridView1.RowCount)
                   ' Column 5 sums the amounts of the two March slips: 100000 plus the -20000 of
                   ' slip 00002 gives 80000.
                   Assert.Equal(80000D, CDec(f.GridView1.Columns(5).SummaryItem.SummaryValue))
                   ' With both dates cleared, no date range applies, so the April slip 00003 of
                   ' KH002 can be listed.
                   f.dDenngay.Text = ""
                   f.dTungay.Text = ""
                   Ui.Focus(f.txtMakhT, "Enter")
                   f.txtMakhT.Text = "kh002"
                   ' Leaving the box turns the typed "kh002" into "KH002", as the next assertion
                   ' checks.
                   Ui.Focus(f.txtMakhT, "Leave")
                   Assert.Equal("KH002", f.txtMakhT.Text)
                   f.cmdXem.PerformClick()
                   Assert.Equal("00003", f.GridView1.GetRowCellValue(0, "Số phiếu"))
                   Dim texts = Printed(Of rpDSPhieuBanhang)()
                   f.cmdInDS.PerformClick()
                   Assert.Contains("00003", texts)
                   Assert.Contains("50,000", texts)
                   Ui.Focus(f.txtMakhT, "Enter")
                   f.txtMakhT.Text = "KH404"
                   Ui.Focus(f.txtMakhT, "Leave")
                   Assert.Equal("Không tìm thấy khách hàng có mã số: KH404", Ui.LastMessage())
                   ' The start date falls after the end date, so listing is refused with a
                   ' message.
                   f.dTungay.EditValue = #4/2/2026#
                   f.dDenngay.EditValue = #4/1/2026#
                   f.cmdXem.PerformClick()
                   Assert.Equal("Từ ngày đến ngày không hợp lệ", Ui.LastMessage())
                   ' No slip falls in these two January days, so the grid is empty and printing is
                   ' refused.
                   f.dTungay.EditValue = #1/1/2026#
                   f.dDenngay.EditValue = #1/2/2026#
                   f.cmdXem.PerformClick()
                   f.cmdInDS.PerformClick()
                   Assert.Equal("Không có dữ liệu cần in", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DebtStatementOfAPickedCustomerIsListedAndPrinted()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmThongkeCongno
                   f.Show()
                   f.cmdXem.PerformClick()
                   Assert.Equal("Chưa chọn khách hàng", Ui.LastMessage())
                   ' Pressing Enter in the customer box opens frmKhachhang modally. Row 1 of its
                   ' grid is picked, and the assertion below shows that this gives KH001.
                   Ui.WhenShown(Of frmKhachhang)(Sub(p)
                                                     p.GridView1.PerformRowClick(1)
                                                     p.cmdChon.PerformClick()
                                                 End Sub)
                   Ui.Key(f.txtMakhT, Keys.Enter)
                   Assert.Equal("KH001", f.txtMakhT.Text)
                   f.dTungay.EditValue = #3/1/2026#
                   f.dDenngay.EditValue = #3/31/2026#
                   f.cmdXem.PerformClick()
                   Assert.Equal(2, f.GridView1.RowCount)
                   ' Row 1 is the 03/12/2026 debt row, whose last column holds 40000.
                   Assert.Equal(40000D, CDec(f.GridView1.GetRowCellValue(1, "Còn nợ")))
                   ' Enough rows for a second page: the footer totals count every page.
                   For i = 1 To 60
                       ' Taking i Mod 60 keeps the seconds within 00..59, with i = 60 giving 00,
                       ' so every time string is valid. Each row adds 1000 to the first amount
                       ' column.
                       Db.Exec("insert into tbl_congnoban values('03/20/2026 09:00:" & Format(i Mod 60, "00") & "',N'KH001',1000,0,0,0,0)")
                   Next
                   Dim texts = Printed(Of rpTKCongno)()
                   f.cmdInDS.PerformClick()
                   Assert.Contains("Khách hàng: Bình", texts)
                   Assert.Contains("100,000", texts)
                   ' 160,000 is 100000 from the first March row plus 60 × 1000 from the added
                   ' rows. It appears only if the totals cover both pages.
                   Assert.Contains("160,000", texts)
                   ' With the customer code cleared, printing is refused with the same message as
                   ' listing was.
                   f.txtMakhT.Text = ""
                   f.cmdInDS.PerformClick()
                   Assert.Equal("Chưa chọn khách hàng", Ui.LastMessage())
                   f.Close()
               End Sub)
    End Sub
End Class
