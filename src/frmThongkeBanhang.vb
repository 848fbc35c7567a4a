' Lists sales or return receipts (tbl_phieubanhang joined to tbl_khachhang) in a DevExpress grid
' and prints the same selection as a report. LoadPhieu and cmdInDS_Click build their SQL the same
' way, from three inputs: the Bán hàng/Trả hàng radio buttons (trangthai 0 or 1, or no filter), an
' optional customer code in txtMakhT, and an optional date range. The customer box validates its
' code on Leave against tbl_khachhang, or opens the customer list on Enter when it is empty. The
' grid is filled once on Load and again on each Xem click. Printing runs its own query through a
' DevExpress SqlDataSource and copies the grid's active filter onto the report.
Imports System.Data.SqlClient
Public Class frmThongkeBanhang
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Dim moi, sua As Boolean
    Dim indext As Integer
    Dim indextct As Integer
    Dim strcapnhatmoi As String
    Dim mamhcu, makhcu As String
    Dim htttsua As String
    Dim strngaysua As String
    Dim makhsua As String
    Dim trangthaisua As Integer

    Private Sub SetFont()
        ' When a font name is set, one font is pushed onto every visible control and every grid
        ' appearance; otherwise the designer fonts stay.
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer panel gets a bold copy of the same face and size, so the Sum totals stand
            ' apart from the rows.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblTungay.Font = ts_myFont
            lblDenngay.Font = ts_myFont

            dTungay.Properties.Appearance.Font = ts_myFont
            dTungay.Properties.AppearanceDisabled.Font = ts_myFont
            dTungay.Properties.AppearanceFocused.Font = ts_myFont
            dTungay.Properties.AppearanceReadOnly.Font = ts_myFont

            dDenngay.Properties.Appearance.Font = ts_myFont
            dDenngay.Properties.AppearanceDisabled.Font = ts_myFont
            dDenngay.Properties.AppearanceFocused.Font = ts_myFont
            dDenngay.Properties.AppearanceReadOnly.Font = ts_myFont

            rdoBanhang.Font = ts_myFont
            rdoTrahang.Font = ts_myFont
            cmdInDS.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If

    End Sub

    Private Sub txtMakhT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakhT.Enter
        ' Keeps the code as it was on entry, so Leave looks the customer up again only if the user
        ' changed it.
        makhcu = txtMakhT.Text
        ' Cleared here so that KeyDown reads an empty code unless something sets maloaichon after
        ' focus enters the box.
        maloaichon = ""
    End Sub

    Private Sub txtMakhT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMakhT.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty box plus Enter opens the customer list as a modal dialog. Whatever the
            ' dialog leaves in maloaichon and tenloaichon is copied into the code and name boxes.
            ' With text already in the box, Enter only moves focus to Xem, and Leave then does the
            ' lookup.
            If txtMakhT.Text = "" Then
                bienchonloai = "tkphieubanhang"
                Dim frm_dmkhachhang As New frmKhachhang
                frm_dmkhachhang.StartPosition = FormStartPosition.CenterScreen
                frm_dmkhachhang.ShowDialog()
                txtMakhT.Text = maloaichon
                txtTenKHT.Text = tenloaichon
            End If
            cmdXem.Focus()
        End If
    End Sub

    Private Sub txtMakhT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakhT.Leave
        If txtMakhT.Text = "" Then Exit Sub
        ' Runs only for a changed, non-empty code. Single quotes are doubled so the code stays
        ' inside its N'...' literal. A match rewrites both boxes with the stored values. No match
        ' shows a message, clears the code (TextChanged then clears the name) and returns focus to
        ' the box.
        If txtMakhT.Text <> makhcu Then
            Dim ketnoi As New ClassKetnoi
            Dim query As String = "SELECT makh, tenkh FROM dbo.tbl_khachhang where makh=N'" & txtMakhT.Text.Replace("'", "''") & "'"
            Dim reader As SqlDataReader = ketnoi.ExeCuteReader(query)
            If reader.Read = True Then
                txtMakhT.Text = reader.GetString(0)
                txtTenKHT.Text = reader.GetString(1)
                reader.Close()
            Else
                reader.Close()
                MsgBox("Không tìm thấy khách hàng có mã số: " & txtMakhT.Text, MsgBoxStyle.OkOnly)
                txtMakhT.Text = ""
                txtMakhT.Focus()
            End If
        End If
    End Sub

    Private Sub txtMakhT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakhT.TextChanged
        ' Keeps the name box from showing a customer after its code is erased.
        If txtMakhT.Text = "" Then
            txtTenKHT.Text = ""
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim iRowHandle As Integer = e.RowHandle

        ' Row handles are 0-based and negative for non-data rows such as the auto-filter row, so
        ' only data rows get a number: handle 0 shows "1" and handle 9 shows "10".
        If iRowHandle >= 0 Then
            iRowHandle += 1
            e.Info.DisplayText = iRowHandle.ToString
        End If
        
    End Sub

    ''' <summary>
    ''' Shows the flash form, picks one of four SQL strings (customer code given or not, dates empty
    ''' or not), fills a fresh table, rebinds the grid and formats its columns. Every exit,
    ''' including a rejected date range, closes the flash form. The columns are styled by position,
    ''' so the SELECT column order must stay as written.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim ketnoi As New ClassKetnoi
        Dim sql, strhtt As String

        ' Radio Bán hàng keeps trangthai=0 and Trả hàng keeps trangthai=1. With neither checked,
        ' both kinds are listed.
        If rdoBanhang.Checked Then
            strhtt = " and p.trangthai=0 "
        ElseIf rdoTrahang.Checked Then
            strhtt = " and p.trangthai=1 "
        Else
            strhtt = ""
        End If

        If txtMakhT.Text <> "" Then
            ' The unfiltered query is used only when both date boxes are blank. If either box has
            ' text, the range branch runs.
            If dTungay.Text = "" And dDenngay.Text = "" Then
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ], trangthai as [TT] " & _
                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & txtMakhT.Text.Replace("'", "''") & "'" & strhtt & " ORDER BY [Ngày lập] DESC"
            Else
                ' A start date after the end date stops here, before any query runs, so the grid
                ' keeps its previous rows.
                If dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                    dTungay.Focus()
                    Exit Sub
                End If
                ' CONVERT to date drops the time of day before the comparison, so it is ignored at
                ' both ends of the range.
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ], trangthai as [TT] " & _
                                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & txtMakhT.Text.Replace("'", "''") & "'" & strhtt & " and (CONVERT(date, p.ngaylap) >= N'" & _
                                       ketnoi.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "') and (CONVERT(date, p.ngaylap) <= N'" & ketnoi.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày lập] DESC"
            End If
        Else
            ' "where 1=1" lets strhtt, which begins with " and", be appended with no other
            ' condition present.
            If dTungay.Text = "" And dDenngay.Text = "" Then
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ], trangthai as [TT] " & _
                  "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where 1=1" & strhtt & " ORDER BY [Ngày lập] DESC"
            Else
                If dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                    dTungay.Focus()
                    Exit Sub
                End If
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ], trangthai as [TT] " & _
                                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(date, p.ngaylap) >= N'" & _
                                       ketnoi.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "')" & strhtt & " and (CONVERT(date, p.ngaylap) <= N'" & ketnoi.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày lập] DESC"
            End If
        End If


        ' The adapter, table and view are replaced on every call, so the grid never mixes rows
        ' from two searches.
        dt_adapter = New SqlDataAdapter(sql, connectstring)
        dt_table = New DataTable("tbl_phieubanhang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)

        gv1.DataSource = dt_view
        Dim i As Integer
        ' Columns 0 to 7 get "contains" matching in the auto-filter row. Columns 8 (Còn nợ) and 9
        ' (TT) keep the default condition.
        For i = 0 To 7
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next

        ' Column 1 is ngaylap and keeps the time. Columns 5 to 8 are the money columns, shown with
        ' thousands separators and no decimals.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(7).DisplayFormat.FormatString = "n0"
        GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.Columns(8).DisplayFormat.FormatString = "n0"
        GridView1.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        ' Only Tổng tiền (5) and Đã trả (7) get footer sums.
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(7).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(7).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 60
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 50
        GridView1.Columns(3).Width = 200
        GridView1.Columns(5).Width = 100
        GridView1.Columns(6).Width = 100
        GridView1.Columns(7).Width = 100
        GridView1.Columns(8).Width = 100

        ' Mã KH (2) and the trangthai column TT (9) are loaded but hidden. The status is already
        ' fixed by the radio buttons.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(9).Visible = False

        ' One memo editor is shared by the date and customer-name columns, so their text can wrap
        ' inside a cell.
        Dim rpmemo As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        GridView1.Columns(1).ColumnEdit = rpmemo
        GridView1.Columns(3).ColumnEdit = rpmemo

        ' Runs after the fixed widths, so columns are resized to fit their content.
        GridView1.BestFitColumns()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmThongkeBanhang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        ' The default range runs from now to the same time one month later: opened on 15 March, it
        ' covers 15 March to 15 April. Because the query compares dates only, the time of day does
        ' not matter.
        dTungay.EditValue = Now
        dDenngay.EditValue = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 1, Now)
        LoadPhieu()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub


    ''' <summary>
    ''' Rebuilds the query from the current inputs rather than reusing dt_table. This query differs
    ''' from LoadPhieu's in three ways: there is no TT column, rows are ordered oldest first, and
    ''' strngay carries the range text for the report header. Printing is refused when the grid
    ''' shows no rows.
    ''' </summary>
    Private Sub cmdInDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim ketnoi As New ClassKetnoi
        Dim sql, strhtt, strngay As String

        If rdoBanhang.Checked Then
            strhtt = " and p.trangthai=0 "
        ElseIf rdoTrahang.Checked Then
            strhtt = " and p.trangthai=1 "
        Else
            strhtt = ""
        End If

        If txtMakhT.Text <> "" Then
            If dTungay.Text = "" And dDenngay.Text = "" Then
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] " & _
                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & txtMakhT.Text.Replace("'", "''") & "'" & strhtt & " ORDER BY [Ngày lập]"
                strngay = "Tất cả ngày"
            Else
                ' Validation matches LoadPhieu. A bad range closes the flash form and exits before
                ' the report is built.
                If dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                    dTungay.Focus()
                    Exit Sub
                End If
                ' The header repeats the date boxes' display text, not the formatted SQL dates.
                strngay = "Từ ngày: " & dTungay.Text & " đến ngày: " & dDenngay.Text
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] " & _
                                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & txtMakhT.Text.Replace("'", "''") & "'" & strhtt & " and (CONVERT(date, p.ngaylap) >= N'" & _
                                       ketnoi.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "') and (CONVERT(date, p.ngaylap) <= N'" & ketnoi.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày lập]"
            End If
        Else
            If dTungay.Text = "" And dDenngay.Text = "" Then
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] " & _
                  "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where 1=1" & strhtt & " ORDER BY [Ngày lập]"
                strngay = "Tất cả ngày"
            Else
                If dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                    dTungay.Focus()
                    Exit Sub
                End If
                strngay = "Từ ngày: " & dTungay.Text & " đến ngày: " & dDenngay.Text
                sql = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] " & _
                                      "FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(date, p.ngaylap) >= N'" & _
                                       ketnoi.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "')" & strhtt & " and (CONVERT(date, p.ngaylap) <= N'" & ketnoi.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày lập]"
            End If
        End If
        
        Dim rp As New rpDSPhieuBanhang
        rp.lblDonvi.Text = ts_tendonvi
        rp.lblDiachi.Text = ts_diachidonvi

        ' With no customer code, the header says all customers. Otherwise it uses the name that
        ' the lookup filled in.
        If txtMakhT.Text = "" Then
            rp.lblKhachHang.Text = "Khách hàng: tất cả"
        Else
            rp.lblKhachHang.Text = "Khách hàng: " & txtTenKHT.Text
        End If

        rp.lblTuade.Text = "THỐNG KÊ BÁN HÀNG"
        rp.lblTungay.Text = strngay
        ' The print date always comes from the clock at print time.
        rp.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year

        ' The report opens its own connection from the four login values passed here. It does not
        ' go through connectstring or ClassKetnoi.
        Dim conn_params As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim ds As New DevExpress.DataAccess.Sql.SqlDataSource(conn_params)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery

        customSqlQuery1.Name = "CustomSqlQuery"
        customSqlQuery1.Sql = sql
        ds.Queries.Add(customSqlQuery1)
        rp.DataSource = ds
        ' Any auto-filter the user typed in the grid also narrows the report. This works because
        ' the report columns carry the same aliases as the grid columns.
        rp.FilterString = GridView1.ActiveFilterString
        ' This must match customSqlQuery1.Name, or the report has no rows to bind to.
        rp.DataMember = "CustomSqlQuery"
        rp.CreateDocument()

        ' The flash form stays open while the preview dialog is shown and is closed only after the
        ' preview is dismissed.
        Dim frm As New frmIn
        frm.Text = "In thống kê bán hàng"
        frm.DocumentViewer1.DocumentSource = rp
        frm.ShowDialog()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
