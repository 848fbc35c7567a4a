' Maintains the item table tbl_mathang in a grid with four edit boxes beside it. LoadMatHang fills
' a DataTable, wraps it in a DataView bound to gv1, and copies the focused row into the text
' boxes. The flags moi and sua switch the buttons between browsing, adding and editing, and
' cmdLuu_Click reads them to choose between insert and update. Every add, edit or delete also
' writes a line to tbl_nhatky. When the shared value bienchonloai is non-empty the form works as a
' picker: cmdChon, Enter or a double-click hands the chosen item back through maloaichon and
' tenloaichon and closes the form.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Public Class frmMathang
    ''' <summary>
    ''' Table, view and adapter are all replaced on each LoadMatHang call, so any references taken
    ''' earlier point to stale data after a reload.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' moi is set while adding a new item and sua while editing an existing one. cmdLuu_Click and
    ''' cmdBoqua_Click branch on these flags.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Grid row handle of the item shown in the text boxes. Save, cancel and delete all read their
    ''' row through it.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Text describing the item, built just before a save or delete and stored as the detail column
    ''' of the tbl_nhatky log row.
    ''' </summary>
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' Applies the shared font only when a font name is set. The buttons are then laid out end to
    ''' end from cmdMoi's left edge, so a larger font cannot make them overlap.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont
            lblMaMH.Font = ts_myFont
            lblTenMH.Font = ts_myFont
            lblDVT.Font = ts_myFont
            lblGiaban.Font = ts_myFont
            txtMaMH.Properties.Appearance.Font = ts_myFont
            txtMaMH.Properties.AppearanceDisabled.Font = ts_myFont
            txtMaMH.Properties.AppearanceFocused.Font = ts_myFont
            txtMaMH.Properties.AppearanceReadOnly.Font = ts_myFont
            txtTenMH.Properties.Appearance.Font = ts_myFont
            txtTenMH.Properties.AppearanceDisabled.Font = ts_myFont
            txtTenMH.Properties.AppearanceFocused.Font = ts_myFont
            txtTenMH.Properties.AppearanceReadOnly.Font = ts_myFont
            txtDVT.Properties.Appearance.Font = ts_myFont
            txtDVT.Properties.AppearanceDisabled.Font = ts_myFont
            txtDVT.Properties.AppearanceFocused.Font = ts_myFont
            txtDVT.Properties.AppearanceReadOnly.Font = ts_myFont
            txtGiaban.Properties.Appearance.Font = ts_myFont
            txtGiaban.Properties.AppearanceDisabled.Font = ts_myFont
            txtGiaban.Properties.AppearanceFocused.Font = ts_myFont
            txtGiaban.Properties.AppearanceReadOnly.Font = ts_myFont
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
        ' In picker mode cmdChon is shown and placed between cmdSua and cmdThoat. Otherwise
        ' cmdThoat moves up next to cmdSua.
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
    ''' Enables or disables the four inputs. The grid's auto filter row is hidden while editing and
    ''' shown while browsing, so the filter cannot be changed mid-edit.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtTenMH.Enabled = gt
        txtDVT.Enabled = gt
        txtGiaban.Enabled = gt
        If gt = True Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()
        txtMaMH.Text = ""
        txtTenMH.Text = ""
        txtDVT.Text = ""
        txtGiaban.Text = ""
    End Sub
    ''' <summary>
    ''' The six flags map, in order, to New, Save, Cancel, Delete, Edit and Choose.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub
    ''' <summary>
    ''' Returns True when input is missing, meaning the caller must stop. The checks run in order:
    ''' code, then name, then unit, and only the first gap is reported. Price is not checked here.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaMH.Text = "" Then
            MsgBox("Chưa có mã mặt hàng")
            Return True
        End If
        If txtTenMH.Text = "" Then
            MsgBox("Chưa có họ tên mặt hàng")
            txtTenMH.Focus()
            Return True
        End If
        If txtDVT.Text = "" Then
            MsgBox("Chưa có đơn vị tính")
            txtDVT.Focus()
            Return True
        End If
        Return False
    End Function
   
    ''' <summary>
    ''' Reloads every item sorted by name and shows a splash form while loading. DoEvents lets the
    ''' splash paint before the blocking Fill and lets it close afterwards.
    ''' </summary>
    Private Sub LoadMatHang()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim mysql As String = "select mamh as [Mã MH], tenmh as [Tên mặt hàng], dvt as [ĐVT], giaban as [Giá bán] from tbl_mathang order by tenmh"
        dt_adapter = New SqlClient.SqlDataAdapter(mysql, connectstring)
        dt_table = New DataTable("tbl_mathang")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        ' Columns 0 to 3 are the four aliased columns of the query, so this index range must
        ' follow the select list.
        For i As Integer = 0 To 3
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        ' Column 3 is the price, shown with thousands separators and no decimals.
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = FormatType.Custom

        ' Restores the previous row if indext is still in range; otherwise it falls back to row 0.
        ' Example: indext 7 with only 5 rows resets to 0.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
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
    ''' Clears picker mode so the next opening of this form starts as a plain maintenance screen.
    ''' </summary>
    Private Sub frmMathang_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        bienchonloai = ""
    End Sub

    Private Sub frmMathang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadMatHang()
        ' In picker mode with data, focus goes to the auto filter cell of the name column with its
        ' editor open, so the user can type to filter at once.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên mặt hàng")
                GridView1.ShowEditor()
            Else
                cmdMoi.Select()
            End If
        Else
            cmdMoi.Select()
        End If
    End Sub
    ''' <summary>
    ''' Starts add mode with empty inputs. The new code comes from ClassKetnoi.NextId for column
    ''' mamh of tbl_mathang, called with 5.
    ''' </summary>
    Private Sub cmdMoi_Click(sender As Object, e As EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        Dim cls As New ClassKetnoi
        txtMaMH.Text = cls.NextId("tbl_mathang", "mamh", 5)
        txtMaMH.Focus()
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds the current time as month/day/year hour:minute:second, with each part except the year
    ''' padded to two digits. Example: month 3, day 7, 9:05:04 gives "03/07/&lt;year&gt; 09:05:04".
    ''' The caller places this text in the log insert.
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim str, ngay, thang As String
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
        str = thang & "/" & ngay & "/" & DateTime.Now.Year
        If DateTime.Now.Hour < 10 Then
            str = str & " 0" & DateTime.Now.Hour
        Else
            str = str & " " & DateTime.Now.Hour
        End If
        If DateTime.Now.Minute < 10 Then
            str = str & ":0" & DateTime.Now.Minute
        Else
            str = str & ":" & DateTime.Now.Minute
        End If
        If DateTime.Now.Second < 10 Then
            str = str & ":0" & DateTime.Now.Second
        Else
            str = str & ":" & DateTime.Now.Second
        End If
        Return str

    End Function
    ''' <summary>
    ''' Validates, builds the log text, then runs either the add path or the edit path. Each path
    ''' writes the item, writes the log row, reloads the grid and returns to browse mode.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As Object, e As EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then
            Exit Sub
        End If
        Dim cls As New ClassKetnoi
        Dim mysql As String
        Dim rd As SqlClient.SqlDataReader
        strcapnhatmoi = "Mã MH: " & txtMaMH.Text & "; Tên MH: " & txtTenMH.Text & "; ĐVT: " & txtDVT.Text & "; Giá bán: " & txtGiaban.Text
        If moi = True Then
            ' In add mode, a code that already exists stops the save before any insert runs, and
            ' the reader is closed on both paths.
            mysql = "select mamh from tbl_mathang where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"
            rd = cls.ExeCuteReader(mysql)
            If rd.Read = True Then
                rd.Close()
                MsgBox("Mặt hàng trùng mã số")
                txtMaMH.Focus()
                Exit Sub
            End If
            rd.Close()
            ' The insert lists no column names, so its four values must follow the column order of
            ' tbl_mathang. The price goes in separately as @p0 through ChaySql with the editor's
            ' EditValue.
            mysql = "insert into tbl_mathang values(N'" & Replace(txtMaMH.Text, "'", "''") & "',N'" & Replace(txtTenMH.Text, "'", "''") & "',N'" & Replace(txtDVT.Text, "'", "''") & "',@p0)"
            cls.ChaySql(mysql, txtGiaban.EditValue)
            mysql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Thêm mới mặt hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            cls.ExeCuteNonquery(mysql)
            LoadMatHang()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()

        End If
        ' This is a separate If, but moi was already cleared above and cmdMoi_Click sets sua to
        ' False, so only one branch runs per save.
        If sua = True Then
            ' The code box is disabled in edit mode, so the WHERE clause matches the row that was
            ' loaded for editing.
            mysql = "update tbl_mathang set tenmh=N'" & Replace(txtTenMH.Text, "'", "''") & "',dvt=N'" & Replace(txtDVT.Text, "'", "''") & "',giaban=@p0" _
            & " where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "'"

            cls.ChaySql(mysql, txtGiaban.EditValue)
            mysql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Cập nhật thông tin mặt hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            cls.ExeCuteNonquery(mysql)
            LoadMatHang()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Leaves add or edit mode and reloads the text boxes from the row at indext, discarding typed
    ''' values.
    ''' </summary>
    Private Sub cmdBoqua_Click(sender As Object, e As EventArgs) Handles cmdBoqua.Click
        MoText(False)
        If moi = True Then
            ' After a cancelled add, the boxes return to the row at indext, or to row 0 if indext
            ' is negative. An empty grid leaves the boxes blank.
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                    txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                    txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, True)
            End If
            moi = False
        Else
            ' After a cancelled edit, indext still refers to the row being edited, because
            ' FocusedRowChanged ignores moves while cmdMoi is disabled.
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
            MoButton(True, False, False, True, True, True)
            sua = False
        End If
    End Sub
    ''' <summary>
    ''' With no item shown, the first row is selected and nothing is deleted. Otherwise the item is
    ''' deleted only if no tbl_ctphieuban line references it and the user confirms.
    ''' </summary>
    Private Sub cmdXoa_Click(sender As Object, e As EventArgs) Handles cmdXoa.Click

        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        Dim clks As New ClassKetnoi
        Dim sqls As String = "select mamh from tbl_mathang as mh where mamh in (select mamh from tbl_ctphieuban where mamh=N'" & Replace(txtMaMH.Text, "'", "''") & "')"
        Dim rds As SqlClient.SqlDataReader
        rds = clks.ExeCuteReader(sqls)
        If rds.Read = True Then
            MsgBox("Mặt hàng đã sử dụng trong phiếu bán hàng/trả hàng, không thể xóa")
            rds.Close()
            Exit Sub
        End If
        rds.Close()
        If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa mặt hàng này không?", vbYesNo) Then
            Dim cls As New ClassKetnoi
            Dim mysql As String
            strcapnhatmoi = "Mã MH: " & txtMaMH.Text & "; Tên MH: " & txtTenMH.Text & "; ĐVT: " & txtDVT.Text & "; Giá bán: " & txtGiaban.Text
            ' The log row is written before the delete, using the values still shown in the boxes.
            mysql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Xóa mặt hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            cls.ExeCuteNonquery(mysql)
            mysql = "delete from tbl_mathang where mamh =N'" & Replace(txtMaMH.Text, "'", "''") & "'"
            cls.ExeCuteNonquery(mysql)
            ' Removes the row from the grid directly instead of reloading. If the last row was
            ' removed, indext steps back by one. Example: 5 rows, deleting handle 4 leaves 4 rows,
            ' so indext becomes 3.
            GridView1.DeleteRow(indext)
            GridView1.UpdateCurrentRow()
            If GridView1.RowCount > 0 Then
                If indext >= GridView1.RowCount Then
                    indext = indext - 1
                End If
                txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
                MoButton(True, False, False, True, True, True)
            Else
                XoaText()
                MoButton(True, False, False, False, False, False)
            End If
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Starts edit mode for the item shown, or selects row 0 if none is shown.
    ''' </summary>
    Private Sub cmdSua_Click(sender As Object, e As EventArgs) Handles cmdSua.Click
        If txtMaMH.Text = "" Then
            MsgBox("Chưa chọn mặt hàng")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
                txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
                MoButton(True, False, False, True, True, True)
            End If
            Exit Sub
        End If
        MoText(True)
        ' mamh is the key in the update's WHERE clause, so leaving it editable would change which
        ' row is updated.
        txtMaMH.Enabled = False 'Vì là chuỗi ký tự nên ko cho sửa
        MoButton(False, True, True, False, False, False)
        txtTenMH.Focus()
        moi = False
        sua = True
    End Sub
    ''' <summary>
    ''' A new filter changes which row each handle refers to, so the boxes are cleared and Delete
    ''' and Edit stay disabled until a row is picked again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub
    ''' <summary>
    ''' Numbers data rows from 1 in the row indicator, so handle 0 shows "1". Negative handles, such
    ''' as the auto filter row, keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim i As Integer = e.RowHandle
        If i >= 0 Then
            i = i + 1
            e.Info.DisplayText = i.ToString()
        End If
    End Sub
   
    ''' <summary>
    ''' cmdMoi is disabled during add and edit, so moving through the grid then does not overwrite
    ''' the text being typed. Negative handles are ignored.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same copy as on focus change, so clicking the row that already has focus refreshes the boxes
    ''' too.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaMH.Text = GridView1.GetRowCellValue(indext, "Mã MH")
            txtTenMH.Text = GridView1.GetRowCellValue(indext, "Tên mặt hàng")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            txtGiaban.Text = GridView1.GetRowCellValue(indext, "Giá bán")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Enter moves through the inputs in the order code, name, unit, price, then the Save button.
    ''' Left arrow with the caret at position 0 moves back one field.
    ''' </summary>
    Private Sub txtMaMH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenMH.Focus()
        End If
    End Sub
   
    Private Sub txtTenMH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTenMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDVT.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTenMH.SelectionStart <= 0 Then
            ' The code box is disabled in edit mode, so Left then stays in the name box.
            If txtMaMH.Enabled = True Then
                txtMaMH.Focus()
            End If
        End If
    End Sub
    Private Sub txtDVT_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDVT.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtGiaban.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDVT.SelectionStart <= 0 Then
            txtTenMH.Select()

        End If
    End Sub
    Private Sub txtGiaban_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGiaban.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtGiaban.SelectionStart <= 0 Then
            txtDVT.Select()
        End If
    End Sub
    ''' <summary>
    ''' Only the value "phieubanhang" is handled. It passes the shown code and name back and closes
    ''' the form, while any other picker value leaves the form open.
    ''' </summary>
    Private Sub cmdChon_Click(sender As Object, e As EventArgs) Handles cmdChon.Click
        If txtMaMH.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
            Exit Sub
        End If
        Select Case bienchonloai
            Case "phieubanhang"
                maloaichon = txtMaMH.Text
                tenloaichon = txtTenMH.Text
             
                Me.Close()
           
        End Select
    End Sub
    Private Sub cmdThoat_Click(sender As Object, e As EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' In picker mode, Enter in the grid picks the item shown, just like cmdChon.
    ''' </summary>
    Private Sub gv1_KeyDown(sender As Object, e As KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' In picker mode, a left double-click on the grid picks the item shown.
    ''' </summary>
    Private Sub gv1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            If bienchonloai <> "" Then
                cmdChon_Click(sender, e)
            End If
        End If
    End Sub
End Class
