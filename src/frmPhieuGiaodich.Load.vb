' Fills the upper grid with rows from tbl_phieuhoi joined to tbl_khachhang, filtered by the
' trangthai flag, an optional customer code and a date choice. It then loads the matching rows of
' tbl_giaodichtienhoi for the focused upper row into the lower grid, and copies both focused rows
' into the edit fields. Unless the date range is rejected, LoadPhieu either calls LoadCTP for the
' selected ticket or clears the fields, so the lower grid follows the upper one. Both loaders
' reuse the form-level dt_adapter, dt_table and dt_view, so after a full load those fields hold
' the lower grid's data. indext and indextct keep the focused row handles across reloads. The Load
' handler resets the flags and runs the first load, and cmdMoi_Click prepares the fields for a new
' row under the selected ticket.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Partial Public Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form

    Private Sub GridView2_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView2.RowClick
        ' Clicks only copy the row into the fields while cmdMoi is enabled, so a click does not
        ' overwrite fields that are being edited while it is disabled; negative handles such as
        ' group or filter rows are ignored.
        If GridView2.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            ' The handle is stored so that the next LoadCTP can refocus the same row after a
            ' reload.
            indextct = GridView2.FocusedRowHandle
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
    End Sub

    Private Sub LoadPhieu()
        ' The flash form is shown and DoEvents is pumped so the message paints before the blocking
        ' query runs; every exit path below closes it again.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim clskn As New ClassKetnoi
        Dim Query As String
        Dim mystate As String
        Dim i As Integer
        ' chkTatToan picks settled (trangthai=1) or open (trangthai=0) tickets. The fragment is
        ' padded with spaces because it is spliced into the middle of the WHERE clause.
        If chkTatToan.Checked = True Then
            mystate = " p.trangthai=1 "
        Else
            mystate = " p.trangthai=0 "
        End If
        ' There are six query variants: with or without the customer filter, times today, a date
        ' range or no date limit. Only the customer code is passed as a parameter; the dates are
        ' inlined as text.
        If txtMakhT.Text <> "" Then
            If chkNgayHT.Checked = True Then
                ' SQL Server style 101 renders ngaylap as mm/dd/yyyy text, so a row matches only
                ' if the helper formats Now in the same layout.
                Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= @makh and " & mystate & " and (CONVERT(nvarchar(10), p.ngaylap, 101) = N'" & clskn.FortmatNgayMMDDYY(Now) & "') ORDER BY [Ngày lập] DESC"
            Else
                ' With both date boxes empty, no date limit is applied.
                If (dTungay.Text = "" And dDenngay.Text = "") Then
                    Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= @makh and " & mystate & " ORDER BY [Ngày lập] DESC"
                ElseIf dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ")
                    dTungay.Focus()
                    Return
                Else
                    ' The CONVERT to date drops the time of day, so both range ends are inclusive
                    ' whole days.
                    Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= @makh and " & mystate & " and (CONVERT(date, p.ngaylap) >= N'" & clskn.FortmatNgayMMDDYY(dTungay.EditValue) & "') and (CONVERT(date, p.ngaylap) <= N'" & clskn.FortmatNgayMMDDYY(dDenngay.EditValue) & "') ORDER BY [Ngày lập] DESC"
                End If
            End If
        Else
            If chkNgayHT.Checked = True Then
                Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(nvarchar(10), p.ngaylap, 101) = N'" & clskn.FortmatNgayMMDDYY(Now) & "') and " & mystate & " ORDER BY [Ngày lập] DESC"
            Else
                If (dTungay.Text = "" And dDenngay.Text = "") Then
                    Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where " & mystate & "ORDER BY [Ngày lập] DESC"
                ElseIf dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ")
                    dTungay.Focus()
                    Return
                Else
                    Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(date, p.ngaylap) >= N'" & clskn.FortmatNgayMMDDYY(dTungay.EditValue) & "') and (CONVERT(date, p.ngaylap) <= N'" & clskn.FortmatNgayMMDDYY(dDenngay.EditValue) & "') and " & mystate & " ORDER BY [Ngày lập] DESC"
                End If
            End If
        End If
        dt_adapter = New SqlClient.SqlDataAdapter(Query, connectstring)
        ' @makh is always added; it only takes effect in the variants whose text refers to it.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@makh", txtMakhT.Text)
        dt_table = New DataTable("tbl_phieuhoi")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Columns are addressed by position, so indexes 0 to 8 must match the SELECT order: 0
        ' ticket, 1 created, 2 amount, 3 customer code, 4 name, 5 interest date, 6 interest owed,
        ' 7 note, 8 TT. Reordering or adding a column in the queries shifts all of this setup.
        For i = 0 To 8
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns(2).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        ' Footer sums are set on the amount and interest-owed columns.
        GridView1.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(0).Width = 60
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 120
        GridView1.Columns(3).Width = 50
        GridView1.Columns(4).Width = 200
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 120
        GridView1.Columns(7).Width = 200
        ' The customer code and TT stay in the data because the code below reads them by caption,
        ' but they are hidden in the grid.
        GridView1.Columns(3).Visible = False
        GridView1.Columns(8).Visible = False
        Dim memo As New RepositoryItemMemoEdit
        GridView1.Columns(1).ColumnEdit = memo
        GridView1.Columns(4).ColumnEdit = memo
        If GridView1.RowCount > 0 Then
            ' A saved handle that no longer fits is reset to 0. For example, with indext = 7 and a
            ' reload returning 4 rows, row 0 is focused and indext becomes 0.
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtSophieuhoi.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgaylaphoi.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ' The principal field is not read from the grid; it is computed by LoadNogoc from the
            ' ticket number.
            txtNogocHoi.EditValue = LoadNogoc(GridView1.GetRowCellValue(indext, "Số phiếu"))
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
            txtNolaihoi.EditValue = GridView1.GetRowCellValue(indext, "Nợ lãi")
            dNgaytinhlaiLansau.EditValue = GridView1.GetRowCellValue(indext, "Ngày tính lãi")
            ' trangthaisua drives both cmdMoi here and the checks in cmdMoi_Click and LoadCTP: 0
            ' allows new transactions, any other value blocks them.
            trangthaisua = GridView1.GetRowCellValue(indext, "TT")
            If trangthaisua = 0 Then
                cmdMoi.Enabled = True
            Else
                cmdMoi.Enabled = False
            End If
            ' This call overwrites dt_adapter, dt_table and dt_view with the transaction data.
            LoadCTP(txtSophieuhoi.Text)
        Else
            ' When nothing matches, both field groups are cleared and the lower grid is emptied
            ' through the same LoadCTP path.
            XoaTextPHoi()
            XoaTextP()
            LoadCTP("")
            MoButton(False, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub LoadCTP(ByVal sophieu As String)
        Dim Query As String
        Query = "SELECT sophieu AS [Số phiếu], ngaylap AS [Ngày lập], ngaytinhlai AS [Ngày tính lãi], nogoc AS [Nợ gốc], laisuat AS [Lãi suất], tragoc AS [Trả gốc], tralai AS [Trả lãi], nolai AS [Nợ lãi] FROM dbo.tbl_giaodichtienhoi where sophieuhoi = @sophieu ORDER BY [Ngày lập]"
        dt_adapter = New SqlClient.SqlDataAdapter(Query, connectstring)
        ' A Nothing argument becomes "" so the parameter always carries a value.
        dt_adapter.SelectCommand.Parameters.AddWithValue("@sophieu", If(sophieu, ""))
        dt_table = New DataTable("tbl_giaodichtienhoi")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        Dim i As Integer
        ' The loop and formats below depend on the eight-column SELECT order: 0 ticket, 1 created,
        ' 2 interest date, 3 principal owed, 4 rate, 5 principal paid, 6 interest paid, 7 interest
        ' owed.
        For i = 0 To 7
            GridView2.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        GridView2.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView2.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(2).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView2.Columns(2).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(3).DisplayFormat.FormatString = "n0"
        GridView2.Columns(3).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(4).DisplayFormat.FormatString = "n0"
        GridView2.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(5).DisplayFormat.FormatString = "n0"
        GridView2.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(6).DisplayFormat.FormatString = "n0"
        GridView2.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView2.Columns(7).DisplayFormat.FormatString = "n0"
        GridView2.Columns(7).DisplayFormat.FormatType = FormatType.Custom
        ' Sums are kept only for the paid and owed columns, not for principal owed or rate.
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(6).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(6).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"
        GridView2.Columns(0).Width = 80
        GridView2.Columns(1).Width = 120
        GridView2.Columns(2).Width = 100
        GridView2.Columns(3).Width = 100
        GridView2.Columns(4).Width = 50
        GridView2.Columns(5).Width = 100
        GridView2.Columns(6).Width = 100
        GridView2.Columns(7).Width = 100
        Dim memo As New RepositoryItemMemoEdit
        GridView2.Columns(1).ColumnEdit = memo
        If GridView2.RowCount > 0 Then
            ' This follows the same out-of-range fallback as indext in LoadPhieu, using the lower
            ' grid's saved handle.
            If indextct >= 0 And indextct <= GridView2.RowCount - 1 Then
                GridView2.Focus()
                GridView2.FocusedRowHandle = indextct
            Else
                GridView2.Focus()
                GridView2.FocusedRowHandle = 0
                indextct = 0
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
            XoaTextP()
            ' With no transactions, MoButton is called with its first flag set only when a ticket
            ' is selected and its trangthaisua is 0; otherwise all flags are False.
            If txtSophieuhoi.Text <> "" And trangthaisua = 0 Then
                MoButton(True, False, False, False, False, False)
            Else
                MoButton(False, False, False, False, False, False)
            End If

        End If
    End Sub

    Private Sub frmPhieuGiaodich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        ' The first load is limited to today's tickets, because chkNgayHT is checked before
        ' LoadPhieu runs.
        chkNgayHT.Checked = True
        moi = False
        sua = False
        MoTextP(False)
        MoButton(False, False, False, False, False, False)
        LoadPhieu()
        ' cmdMoi takes focus only if LoadPhieu left it enabled, which happens when the focused
        ' ticket has trangthaisua 0.
        If cmdMoi.Enabled = True Then
            cmdMoi.Select()
        End If
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        ' Both guards repeat the conditions that LoadPhieu uses to enable cmdMoi, so a stale
        ' button state still cannot start a row without an open ticket.
        If txtSophieuhoi.Text = "" Then
            MsgBox("Vui lòng chọn phiếu hỏi trước khi thêm mới")
            Exit Sub
        ElseIf trangthaisua = 1 Then
            MsgBox("Phiếu hỏi đã được tất toán xong rồi")
            Exit Sub
        End If
        MoTextP(True)
        XoaTextP()
        MoButton(False, True, True, False, False, False)
        Dim clskn As New ClassKetnoi
        ' The new row number comes from NextIdN over tbl_giaodichtienhoi.sophieu, with 5 passed as
        ' the last argument.
        txtSophieu.Text = clskn.NextIdN("tbl_giaodichtienhoi", "sophieu", 5)
        ' The new row starts from the ticket's next interest date and its principal as computed by
        ' LoadNogoc.
        dNgaytinh.EditValue = dNgaytinhlaiLansau.EditValue
        txtNoGoc.EditValue = txtNogocHoi.EditValue
        dNgayLap.EditValue = Now
        ' tragocsua is zeroed, and moi/sua are set last to mark the form as adding rather than
        ' editing.
        tragocsua = 0
        dNgayLap.Focus()
        moi = True
        sua = False
    End Sub

    'Hàm trả về ngày tháng thực hiện thao tác cần ghi chú
    Public Function ngaythaotac() As String
        Dim ngay As String
        Dim thang As String
        Dim kq As String
        ' Each part is built from DateTime.Now and padded to two digits by hand. For example, day
        ' 5 becomes "05" and hour 14 stays "14".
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
        ' Month comes first, giving month/day/year followed by a 24-hour time with seconds, the
        ' same layout as style 101 plus a time part.
        kq = thang & "/" & ngay & "/" & DateTime.Now.Year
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
