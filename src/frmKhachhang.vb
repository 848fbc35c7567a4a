' Lets the user list, add, edit and delete customer rows in tbl_khachhang, and record each change
' in tbl_nhatky. The form can also act as a picker that hands the chosen customer back through
' maloaichon and tenloaichon. LoadKhachHang fills a DataView from the table, binds it through gv1,
' and copies the row at indext into the text boxes. The moi and sua flags say whether cmdLuu
' inserts or updates. MoButton and MoText switch the buttons and fields between browsing and
' editing. While editing, cmdMoi is disabled, and that keeps grid row changes from overwriting the
' text boxes.
Imports System.Data.SqlClient

Public Class frmKhachhang
    ''' <summary>
    ''' Holds the rows read by LoadKhachHang. Each reload replaces it with a new table rather than
    ''' refilling it.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' moi is True while a new customer is being entered and sua is True while an existing one is
    ''' edited. cmdLuu clears whichever flag it handled, so at most one save branch runs per click.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Row handle of the customer shown in the text boxes. Reload, cancel, delete and row-click
    ''' handlers all read it to know which grid row to copy.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Text describing the customer as last saved or deleted, stored as the detail column of the
    ''' tbl_nhatky log row.
    ''' </summary>
    Dim strcapnhatmoi As String
#Region "Chức năng"
    ''' <summary>
    ''' Applies the shared font only when ts_fontName is set. It then always lays the buttons out
    ''' edge to edge from cmdMoi rightwards, because their widths may have changed with the font.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font(ts_fontName, ts_fontsize, System.Drawing.FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            lblMaKH.Font = ts_myFont
            lblTenKH.Font = ts_myFont
            lblDiachi.Font = ts_myFont
            lblDienthoai.Font = ts_myFont
            lblCCCD.Font = ts_myFont
            txtMaKH.Font = ts_myFont
            txtTenKH.Font = ts_myFont
            txtDiachi.Font = ts_myFont
            txtDienthoai.Font = ts_myFont
            txtCCCD.Font = ts_myFont
            cmdMoi.Font = ts_myFont
            cmdLuu.Font = ts_myFont
            cmdBoqua.Font = ts_myFont
            cmdXoa.Font = ts_myFont
            cmdSua.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If

        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoqua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoqua.Left + cmdBoqua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width

        ' A non-empty bienchonloai means another screen opened this form to pick a customer, so
        ' cmdChon is shown between Sua and Thoat. Otherwise Thoat moves up next to Sua.
        If bienchonloai <> "" Then
            cmdChon.Visible = True
            cmdChon.Left = cmdSua.Left + cmdSua.Width
            cmdThoat.Left = cmdChon.Left + cmdChon.Width
        Else
            cmdChon.Visible = False
            cmdThoat.Left = cmdSua.Left + cmdSua.Width
        End If
    End Sub
    ''' <summary>
    ''' True unlocks the five fields for typing and hides the grid's auto-filter row. A filter
    ''' change would run ColumnFilterChanged and clear the boxes in the middle of an edit.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaKH.Enabled = gt
        txtTenKH.Enabled = gt
        txtDiachi.Enabled = gt
        txtDienthoai.Enabled = gt
        txtCCCD.Enabled = gt
        If gt Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()
        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtDiachi.Text = ""
        txtDienthoai.Text = ""
        txtCCCD.Text = ""
    End Sub
    ''' <summary>
    ''' Parameters map in order to Moi, Luu, Boqua, Xoa, Sua and Chon. For example (False, True,
    ''' True, False, False, False) is the editing state, where only Save and Cancel work.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, _
                         ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub

    ''' <summary>
    ''' Returns True at the first required field that is empty: code, then name, then address. Each
    ''' check shows its own message. Phone and CCCD may be blank.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            Return True
        End If
        If txtTenKH.Text = "" Then
            MsgBox("Chưa có họ tên khách hàng")
            txtTenKH.Focus()
            Return True
        End If
        If txtDiachi.Text = "" Then
            MsgBox("Chưa có địa chỉ khách hàng")
            txtDiachi.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Doubles single quotes so the value stays inside a quoted SQL literal, and turns Nothing into
    ''' an empty string. For example, O'Ha becomes O''Ha.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return If(s, "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Shows the splash form and lets it paint with DoEvents, because Fill blocks the UI thread
    ''' until the query finishes.
    ''' </summary>
    Private Sub LoadKhachHang()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        ' The column aliases are the names every GetRowCellValue call in this form uses, so
        ' renaming an alias breaks all of them.
        Dim sqlload As String = "select makh as [Mã KH], tenkh as [Tên khách hàng], diachi as [Địa chỉ], dienthoai as [Điện thoại], cccd as [Số CCCD] from tbl_khachhang order by tenkh"
        dt_adapter = New SqlDataAdapter(sqlload, connectstring)
        dt_table = New DataTable("tbl_khachhang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        Dim f As Integer
        ' Sets a contains-match filter on columns 0 to 4, which assumes the query returns exactly
        ' five columns.
        For f = 0 To 4
            GridView1.Columns(f).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next
        ' Keeps the previous selection after a reload when indext is still in range. Otherwise it
        ' falls back to the first row; for example, indext 7 with 5 rows becomes 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If

        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Builds the log timestamp as month/day/year hour:minute:second, each part except the year
    ''' padded to two digits. For example, day 5, month 3, hour 9, minute 7 and second 3 give
    ''' "03/05/&lt;year&gt; 09:07:03". Hour comes from Now.Hour, so it runs 0 to 23.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim kq, ngay, thang As String
        If Now.Day < 10 Then
            ngay = "0" & CStr(Now.Day)
        Else
            ngay = CStr(Now.Day)
        End If
        If Now.Month < 10 Then
            thang = "0" & CStr(Now.Month)
        Else
            thang = CStr(Now.Month)
        End If
        kq = thang & "/" & ngay & "/" & CStr(Now.Year)
        If Now.Hour < 10 Then
            kq = kq & " 0" & CStr(Now.Hour)
        Else
            kq = kq & " " & CStr(Now.Hour)
        End If
        If Now.Minute < 10 Then
            kq = kq & ":0" & CStr(Now.Minute)
        Else
            kq = kq & ":" & CStr(Now.Minute)
        End If
        If Now.Second < 10 Then
            kq = kq & ":0" & CStr(Now.Second)
        Else
            kq = kq & ":" & CStr(Now.Second)
        End If
        Return kq
    End Function
#End Region
#Region "Sự kiện"
    ''' <summary>
    ''' Clears the picker mode so the next time this form opens from elsewhere it starts as a plain
    ''' list.
    ''' </summary>
    Private Sub frmKhachhang_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub
    ''' <summary>
    ''' Starts in browse mode with the fields locked before loading data, so the FocusedRowChanged
    ''' that LoadKhachHang triggers can fill the boxes while cmdMoi is enabled.
    ''' </summary>
    Private Sub frmKhachhang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()

        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadKhachHang()
        ' In picker mode with rows present, focus goes to the auto-filter cell of the name column
        ' and its editor opens, so typing filters the list at once.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên khách hàng")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
    End Sub
    ''' <summary>
    ''' Clears and unlocks the fields, then disables every button except Save and Cancel. That
    ''' disabled cmdMoi also stops grid clicks from refilling the boxes. The code box is prefilled
    ''' from ClassKetnoi.NextId for makh with the argument 5, and stays editable.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        Dim tam As New ClassKetnoi
        txtMaKH.Text = tam.NextId("tbl_khachhang", "makh", 5)
        txtMaKH.Focus()
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Validates the required fields first. strcapnhatmoi is built from the boxes before any
    ''' database check, so the log text matches exactly what is saved.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then
            Exit Sub
        End If
        Dim ktkh As New ClassKetnoi
        Dim sql As String
        Dim rs, rs1, rs2 As SqlDataReader
        strcapnhatmoi = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiachi.Text & "; Điện thoại: " & txtDienthoai.Text & "; CCCD: " & txtCCCD.Text
        ' Insert path: it rejects a code that already exists. A phone number is rejected only when
        ' it is non-empty and another customer already has it. Each reader is closed before the
        ' next query runs.
        If moi = True Then
            sql = "select makh from tbl_khachhang where makh=" & "N'" & SqlText(txtMaKH.Text) & "'"
            rs = ktkh.ExeCuteReader(sql)
            If (rs.Read()) Then
                rs.Close()
                MsgBox("Khách hàng trùng mã số")
                txtMaKH.Focus()
                Exit Sub
            End If
            rs.Close()

            If txtDienthoai.Text <> "" Then
                sql = "select makh from tbl_khachhang where dienthoai=" & "N'" & SqlText(txtDienthoai.Text) & "'"
                rs1 = ktkh.ExeCuteReader(sql)
                If (rs1.Read()) Then
                    rs1.Close()
                    MsgBox("Khách hàng trùng điện thoại")
                    txtDienthoai.Focus()
                    Exit Sub
                End If
                rs1.Close()
            End If

            ' The insert lists no column names, so the values must follow the table's column
            ' order: code, name, address, phone, CCCD. Only CCCD is written without the N prefix.
            sql = "insert into tbl_khachhang values(" & _
            "N'" & SqlText(txtMaKH.Text) & "'" & "," & _
            "N'" & SqlText(txtTenKH.Text) & "'" & "," & _
            "N'" & SqlText(txtDiachi.Text) & "'" & "," & _
            "N'" & SqlText(txtDienthoai.Text) & "'" & "," & _
            "'" & SqlText(txtCCCD.Text) & "'" & ")"
            ktkh.ExeCuteNonquery(sql)
            'nhat ky
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Thêm mới khách hàng',N'" & SqlText(strcapnhatmoi) & "')"
            ktkh.ExeCuteNonquery(sql)
            LoadKhachHang()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()
        End If

        ' Update path: the phone check skips the customer's own code, so keeping the same number
        ' is allowed. The code itself is not updated because it is the WHERE key, and cmdSua locks
        ' its box.
        If sua = True Then
            If txtDienthoai.Text <> "" Then
                sql = "select makh from tbl_khachhang where makh<>N'" & SqlText(txtMaKH.Text) & _
            "' and dienthoai=N'" & SqlText(txtDienthoai.Text) & "'"
                rs2 = ktkh.ExeCuteReader(sql)
                If (rs2.Read()) Then
                    rs2.Close()
                    MsgBox("Khách hàng trùng số điện thoại")
                    txtDienthoai.Focus()
                    Exit Sub
                End If
                rs2.Close()
            End If

            sql = "update tbl_khachhang set " & _
                      "tenkh=N'" & SqlText(txtTenKH.Text) & "'," & "diachi=N'" & SqlText(txtDiachi.Text) & "'," & "dienthoai=N'" & SqlText(txtDienthoai.Text) & "',cccd='" & SqlText(txtCCCD.Text) & _
                      "' where makh=N'" & SqlText(txtMaKH.Text) & "'"

            ktkh.ExeCuteNonquery(sql)
            'nhat ky
            sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Cập nhật thông tin khách hàng',N'" & SqlText(strcapnhatmoi) & "')"
            ktkh.ExeCuteNonquery(sql)
            LoadKhachHang()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Locks the fields and restores the text boxes from the row at indext, discarding what was
    ''' typed. After cancelling a new entry on an empty list, the boxes are cleared and only New and
    ''' Choose stay enabled.
    ''' </summary>
    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        MoText(False)
        If moi = True Then
            If GridView1.RowCount > 0 Then
                ' The else branch covers a negative indext and resets it to the first row before
                ' copying.
                If indext >= 0 Then
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                    txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                    txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                    txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                    txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, True)
            End If
            moi = False
        Else
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
            MoButton(True, False, False, True, True, True)
            sua = False
        End If
    End Sub
    ''' <summary>
    ''' An empty code means nothing is selected. If the grid has rows, the first row is selected
    ''' instead of deleting anything.
    ''' </summary>
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtMaKH.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
                MoButton(True, False, False, True, True, True)
            End If
        Else
            Dim xqkh As New ClassKetnoi
            Dim sql, sql1 As String
            ' Looks for the code in sales slips, tbl_phieuhoi, sales debts and receipts. Any match
            ' blocks the delete, so only customers no document refers to can be removed.
            sql = "select makh from tbl_khachhang as kh where makh in (select makh from tbl_phieubanhang where makh=" & _
        "N'" & SqlText(txtMaKH.Text) & "') or makh in (select makh from tbl_phieuhoi where makh=" & _
        "N'" & SqlText(txtMaKH.Text) & "')" & " or makh in (select makh from tbl_congnoban where makh=" & _
        "N'" & SqlText(txtMaKH.Text) & "') or makh in (select makh from tbl_phieuthu where makh=" & _
        "N'" & SqlText(txtMaKH.Text) & "')"
            Dim rs As SqlDataReader
            rs = xqkh.ExeCuteReader(sql)
            If (rs.Read()) Then
                MsgBox("Khách hàng đã sử dụng trong phiếu bán hàng/trả hàng hoặc phiếu hỏi hoặc công nợ bán hàng, không thể xóa")
                rs.Close()
            Else
                rs.Close()
                ' Asks for confirmation, then writes the log row before the delete so the
                ' customer's details are still in the boxes.
                If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa khách hàng này không?", MsgBoxStyle.YesNo) Then
                    Dim xacnhan As New ClassKetnoi
                    'nhat ky
                    strcapnhatmoi = "Mã KH: " & txtMaKH.Text & "; Tên KH: " & txtTenKH.Text & "; Địa chỉ: " & txtDiachi.Text & "; Điện thoại: " & txtDienthoai.Text & "; CCCD: " & txtCCCD.Text
                    sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Xóa khách hàng',N'" & SqlText(strcapnhatmoi) & "')"
                    xacnhan.ExeCuteNonquery(sql)
                    sql1 = "delete from tbl_khachhang where makh=" & _
                    "N'" & SqlText(txtMaKH.Text) & "'"
                    xacnhan.ExeCuteNonquery(sql1)
                    ' Removes the row from the grid directly instead of reloading. If the last row
                    ' was deleted, indext steps back one; for example, deleting handle 2 of 3 rows
                    ' leaves 2 rows and indext 1.
                    GridView1.DeleteRow(indext)
                    GridView1.UpdateCurrentRow()
                    If GridView1.RowCount > 0 Then
                        If indext >= GridView1.RowCount Then indext -= 1
                        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                        txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                        txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                        txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                        txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
                        MoButton(True, False, False, True, True, True)
                    Else
                        XoaText()
                        MoButton(True, False, False, False, False, False)
                    End If
                    cmdMoi.Focus()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same no-selection fallback as delete. With a selection, it unlocks every field except the
    ''' code, switches to Save/Cancel and sets sua.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtMaKH.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
                txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
                txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
                txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
                MoButton(True, False, False, True, True, True)
            End If
        Else
            MoText(True)
            txtMaKH.Enabled = False
            MoButton(False, True, True, False, False, False)
            txtTenKH.Focus()
            moi = False
            sua = True
        End If
    End Sub
    ''' <summary>
    ''' A filter change can leave indext pointing at a different or hidden row, so the boxes are
    ''' cleared and only New stays enabled until a row is clicked again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub
    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator, so handle 0 shows 1. Negative handles, such
    ''' as the auto-filter row, keep their default display.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, _
            ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim Val As Integer = e.RowHandle
        If Val >= 0 Then
            Val = Val + 1    ' cong them 1 nguyen don vi vao "Val"
            e.Info.DisplayText = Val.ToString
        End If
    End Sub
    ''' <summary>
    ''' Copies the focused row into the boxes only while cmdMoi is enabled, meaning no add or edit
    ''' is in progress. Negative handles such as the filter row are ignored.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        'KT chon dong nào do
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same copy as FocusedRowChanged, so clicking the already focused row, which raises no focus
    ''' change, still refreshes the boxes.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        'KT chon dong nào do
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Tên khách hàng")
            txtDiachi.Text = GridView1.GetRowCellValue(indext, "Địa chỉ")
            txtDienthoai.Text = GridView1.GetRowCellValue(indext, "Điện thoại")
            txtCCCD.Text = GridView1.GetRowCellValue(indext, "Số CCCD")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves through the fields in order: code, name, address, phone, CCCD, then the Save
    ''' button.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenKH.Focus()
        End If
    End Sub
    Private Sub txtTenKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiachi.Focus()
        End If
    End Sub
    Private Sub txtDiaChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiachi.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDienthoai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDiachi.SelectionStart <= 0 Then
            txtTenKH.Select()
        End If
    End Sub
    Private Sub txtDienThoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienthoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCCCD.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDienthoai.SelectionStart <= 0 Then
            txtDiachi.Select()
        End If
    End Sub
    Private Sub txtCCCD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCCD.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtCCCD.SelectionStart <= 0 Then
            txtDienthoai.Select()
        End If
    End Sub
    ''' <summary>
    ''' Copies the code and name into maloaichon and tenloaichon and closes the form for each listed
    ''' bienchonloai value. Any other value leaves the form open and does nothing.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If txtMaKH.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        Select Case bienchonloai
            Case "phieubanhang"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "phieuthuno"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "dukienlai"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "phieuhoino"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "phieudonglai"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "tkphieubanhang"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "tkcongno"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
            Case "phieutangpham"
                maloaichon = txtMaKH.Text
                tenloaichon = txtTenKH.Text
                Me.Close()
        End Select
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter in the grid acts as Choose, but only in picker mode.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A left double-click on gv1 chooses the current customer in picker mode, through the same
    ''' cmdChon handler and its empty-code check.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
#End Region

End Class
