' Maintains the gift-item table tbl_tangpham through a single form: a grid lists the rows, and
' three text boxes show and edit the focused row. LoadTangpham fills the grid from SQL and copies
' the focused row into the boxes. The New and Edit buttons put the form into a mode tracked by the
' moi and sua flags, and Save or Cancel leave that mode. Each insert, update and delete also
' writes a row to tbl_nhatky. When bienchonloai is non-empty the form also acts as a picker: the
' Choose button, Enter or a double-click writes the chosen code and name to maloaichon and
' tenloaichon and closes the form.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Public Class frmTangpham
    ''' <summary>
    ''' Applies ts_myFont to every control only when ts_fontName is set; the footer gets a bold copy
    ''' instead. The buttons are then always laid out in a row, each starting at the right edge of
    ''' the previous one, so a wider font shifts the ones after it.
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

            lblMaTP.Font = ts_myFont
            lblTenTP.Font = ts_myFont
            lblDVT.Font = ts_myFont

            txtMaTP.Properties.Appearance.Font = ts_myFont
            txtMaTP.Properties.AppearanceDisabled.Font = ts_myFont
            txtMaTP.Properties.AppearanceFocused.Font = ts_myFont
            txtMaTP.Properties.AppearanceReadOnly.Font = ts_myFont

            txtTenTP.Properties.Appearance.Font = ts_myFont
            txtTenTP.Properties.AppearanceDisabled.Font = ts_myFont
            txtTenTP.Properties.AppearanceFocused.Font = ts_myFont
            txtTenTP.Properties.AppearanceReadOnly.Font = ts_myFont

            txtDVT.Properties.Appearance.Font = ts_myFont
            txtDVT.Properties.AppearanceDisabled.Font = ts_myFont
            txtDVT.Properties.AppearanceFocused.Font = ts_myFont
            txtDVT.Properties.AppearanceReadOnly.Font = ts_myFont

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

        ' The Choose button joins the row only in picker mode; otherwise Exit moves up to follow
        ' the Edit button.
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
    ''' Passing True enables the three input boxes and hides the grid's auto-filter row, so the
    ''' filter cannot change row positions during an edit; passing False does the opposite.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        txtMaTP.Enabled = gt
        txtTenTP.Enabled = gt
        txtDVT.Enabled = gt
        If gt Then
            GridView1.OptionsView.ShowAutoFilterRow = False
        Else : GridView1.OptionsView.ShowAutoFilterRow = True
        End If
    End Sub
    Private Sub XoaText()
        txtMaTP.Text = ""
        txtTenTP.Text = ""
        txtDVT.Text = ""
    End Sub
    ''' <summary>
    ''' Each flag enables the button in the same position: New, Save, Cancel, Delete, Edit, Choose.
    ''' cmdMoi.Enabled doubles as the "not editing" test in the grid focus handlers.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, _
                         ByVal x As Boolean, ByVal s As Boolean, ByVal c As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdChon.Enabled = c
    End Sub
    ''' <summary>
    ''' Returns True and shows a message at the first empty box, so the caller must stop. The code
    ''' box gets no focus call because it is disabled during an edit.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtMaTP.Text = "" Then
            MsgBox("Chưa có mã tặng phẩm")
            Return True
        End If
        If txtTenTP.Text = "" Then
            MsgBox("Chưa có họ tên tặng phẩm")
            txtTenTP.Focus()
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
    ''' Doubles single quotes so text can sit inside a quoted SQL literal, e.g. O'Hara becomes
    ''' O''Hara.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    ''' <summary>
    ''' Recreated on every LoadTangpham call; the grid is bound to dt_view over dt_table.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter
    Private Sub LoadTangpham()

        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        ' The column aliases become the grid field names that every GetRowCellValue call in this
        ' form reads by.
        Dim dt_sql As String = "select matp as [Mã TP], tentp as [Tên tặng phẩm], dvt as [ĐVT] from tbl_tangpham order by tentp"
        dt_adapter = New SqlDataAdapter(dt_sql, connectstring)
        dt_table = New DataTable("tbl_tangpham")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view

        ' Covers the three selected columns and makes their auto-filter match anywhere in the
        ' value.
        For i As Integer = 0 To 2
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next

        ' Keeps indext if it is still a valid row after the reload; otherwise it resets to the
        ' first row. Setting FocusedRowHandle can also fire FocusedRowChanged, which fills the
        ' same boxes.
        If GridView1.RowCount > 0 Then
            If indext >= 0 And indext <= GridView1.RowCount - 1 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = indext
            Else
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
            End If
            txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
            txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            MoButton(True, False, False, True, True, True)
        Else
            XoaText()
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()

        frmFlash.Close()
        Application.DoEvents()
    End Sub
    Dim moi As Boolean
    Dim sua As Boolean
    ''' <summary>
    ''' The focused row handle, remembered so Cancel, Delete and a reload can return to the same
    ''' row.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Summary of the current code, name and unit, written into the log table.
    ''' </summary>
    Dim strcapnhatmoi As String
    Private Sub frmTangpham_FormClosing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears picker mode so the next time this form opens it acts as a plain maintenance form.
        bienchonloai = ""
    End Sub
    Private Sub frmTangpham_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        MoButton(True, False, False, False, False, False)
        LoadTangpham()
        ' In picker mode with rows, opens the auto-filter cell of the name column so typing
        ' filters immediately.
        If bienchonloai <> "" Then
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = GridControl.AutoFilterRowHandle
                GridView1.FocusedColumn = GridView1.Columns("Tên tặng phẩm")
                GridView1.ShowEditor()
            Else : cmdMoi.Select()
            End If
        Else : cmdMoi.Select()
        End If
    End Sub
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False, False)
        Dim ketnoi As New ClassKetnoi
        ' The new code comes from ClassKetnoi.NextId; the box stays editable, so the user can
        ' overwrite it.
        txtMaTP.Text = ketnoi.NextId("tbl_tangpham", "matp", 5)
        txtMaTP.Focus()
        moi = True
        sua = False
    End Sub
    ''' <summary>
    ''' Builds a month/day/year hour:minute:second string, zero-padding each part below 10: day 7
    ''' gives "07" and minute 5 gives ":05".
    ''' </summary>
    Function ngaythaotac() As String
        Dim days As String
        Dim months As String
        If System.DateTime.Now.Day < 10 Then days = "0" & System.DateTime.Now.Day Else days = System.DateTime.Now.Day
        If System.DateTime.Now.Month < 10 Then months = "0" & System.DateTime.Now.Month Else months = System.DateTime.Now.Month
        Dim dtm As String = months & "/" & days & "/" & System.DateTime.Now.Year
        If System.DateTime.Now.Hour < 10 Then dtm = dtm & " 0" & System.DateTime.Now.Hour Else dtm = dtm & " " & System.DateTime.Now.Hour
        If System.DateTime.Now.Minute < 10 Then dtm = dtm & ":0" & System.DateTime.Now.Minute Else dtm = dtm & ":" & System.DateTime.Now.Minute
        If System.DateTime.Now.Second < 10 Then dtm = dtm & ":0" & System.DateTime.Now.Second Else dtm = dtm & ":" & System.DateTime.Now.Second
        Return dtm
    End Function
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click

        ' Save runs the branch for the current mode; moi and sua are never both True, because New
        ' and Edit each clear the other.
        If TextRong() = True Then Exit Sub
        Dim ketnoi As New ClassKetnoi
        Dim chuoi_sql As String
        strcapnhatmoi = "Mã TP: " & txtMaTP.Text & "; Tên TP: " & txtTenTP.Text & "; ĐVT: " & txtDVT.Text
        Dim r As SqlDataReader
        If moi = True Then
            ' Rejects a code that already exists before inserting. The reader is closed on both
            ' paths before the next command runs.
            chuoi_sql = "select matp from tbl_tangpham where matp=N'" & SqlText(txtMaTP.Text) & "'"
            r = ketnoi.ExeCuteReader(chuoi_sql)
            If r.Read = True Then
                r.Close()
                MsgBox("Tặng phẩm trùng mã số")
                txtMaTP.Focus()
                Exit Sub
            End If
            r.Close()
            ' The insert is positional, so the values must follow the table's column order: code,
            ' name, unit.
            chuoi_sql = "insert into tbl_tangpham values(N'" & SqlText(txtMaTP.Text) & "',N'" & SqlText(txtTenTP.Text) & "',N'" & SqlText(txtDVT.Text) & "')"
            ketnoi.ExeCuteNonquery(chuoi_sql)

            chuoi_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Thêm mới tặng phẩm',N'" & SqlText(strcapnhatmoi) & "')"
            ketnoi.ExeCuteNonquery(chuoi_sql)

            ' Reloading refreshes the grid with the new row in name order; indext still holds the
            ' previously focused position.
            LoadTangpham()
            MsgBox("Lưu thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()
        End If
        If sua = True Then
            ' Only the name and unit change. The code is the key and cannot change here, because
            ' cmdSua disables its box.
            chuoi_sql = "update tbl_tangpham set tentp=N'" & SqlText(txtTenTP.Text) & "',dvt=N'" & SqlText(txtDVT.Text) & "' where matp=N'" & SqlText(txtMaTP.Text) & "'"
            ketnoi.ExeCuteNonquery(chuoi_sql)

            chuoi_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Cập nhật thông tin tặng phẩm',N'" & SqlText(strcapnhatmoi) & "')"
            ketnoi.ExeCuteNonquery(chuoi_sql)

            LoadTangpham()
            MsgBox("Sửa thành công")
            MoText(False)
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Restores the boxes from row indext. After New, an empty grid leaves the boxes cleared; in
    ''' that case, unlike elsewhere, Choose stays enabled.
    ''' </summary>
    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        MoText(False)
        If moi = True Then
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
                    txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
                    txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
                    txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
                    txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
                    txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                    MoButton(True, False, False, True, True, True)
                End If
            Else
                XoaText()
                MoButton(True, False, False, False, False, True)
            End If

            moi = False
        Else
            ' This branch runs after Edit, where indext still points at the row being edited.
            txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
            txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            MoButton(True, False, False, True, True, True)
            sua = False
        End If
    End Sub
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtMaTP.Text = "" Then
            MsgBox("Chưa chọn tặng phẩm")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
                txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                MoButton(True, False, False, True, True, True)
            End If
        Else
            Dim ketnoi As New ClassKetnoi
            ' Finds whether the code is used in any tbl_cttangpham row; if it is, deletion is
            ' refused.
            Dim chuoi_sql As String = "select matp from tbl_tangpham as mh where matp in (select matp from tbl_cttangpham where matp=N'" & SqlText(txtMaTP.Text) & "')"
            Dim r As SqlDataReader = ketnoi.ExeCuteReader(chuoi_sql)
            If r.Read = True Then
                MsgBox("Tặng phẩm đã sử dụng trong phiếu tặng phẩm, không thể xóa")
                r.Close()
            Else
                r.Close()
                If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa tặng phẩm này không?", MsgBoxStyle.YesNo) Then
                    Dim ketnoi_xoa As New ClassKetnoi
                    strcapnhatmoi = "Mã TP: " & txtMaTP.Text & "; Tên TP: " & txtTenTP.Text & "; ĐVT: " & txtDVT.Text

                    ' The log row is written before the delete, while the box text still describes
                    ' the item.
                    chuoi_sql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Xóa tặng phẩm',N'" & SqlText(strcapnhatmoi) & "')"
                    ketnoi_xoa.ExeCuteNonquery(chuoi_sql)

                    chuoi_sql = "delete from tbl_tangpham where matp =N'" & SqlText(txtMaTP.Text) & "'"
                    ketnoi_xoa.ExeCuteNonquery(chuoi_sql)

                    ' Removes the row from the grid locally instead of reloading. If the last row
                    ' was deleted, indext steps back: with 3 rows and indext 2, 2 rows remain and
                    ' indext becomes 1.
                    GridView1.DeleteRow(indext)
                    GridView1.UpdateCurrentRow()
                    If GridView1.RowCount > 0 Then
                        If indext >= GridView1.RowCount Then indext = indext - 1
                        txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
                        txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
                        txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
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
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtMaTP.Text = "" Then
            MsgBox("Chưa chọn tặng phẩm")
            If GridView1.RowCount > 0 Then
                GridView1.Focus()
                GridView1.FocusedRowHandle = 0
                indext = 0
                txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
                txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
                txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
                MoButton(True, False, False, True, True, True)
            End If
        Else : MoText(True)
            txtMaTP.Enabled = False
            MoButton(False, True, True, False, False, False)
            txtTenTP.Focus()
            moi = False
            sua = True
        End If
    End Sub
    ''' <summary>
    ''' Filtering renumbers the visible rows, so the boxes are cleared and only New stays enabled
    ''' until a row is picked again.
    ''' </summary>
    Private Sub GridView1_ColumnFilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.ColumnFilterChanged
        MoButton(True, False, False, False, False, False)
        XoaText()
    End Sub
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' This local shadows the field. Row handle 0 shows as "1"; negative handles, such as the
        ' auto-filter row, keep their default text.
        Dim indext As Integer = e.RowHandle
        If indext >= 0 Then
            indext = indext + 1
            e.Info.DisplayText = indext.ToString()
        End If
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Rows are followed only while not editing, detected by New being enabled, so moving in
        ' the grid cannot overwrite typed values.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
            txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Same copy as FocusedRowChanged, but also covers a click on the row that is already focused,
    ''' which raises no focus change.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtMaTP.Text = GridView1.GetRowCellValue(indext, "Mã TP")
            txtTenTP.Text = GridView1.GetRowCellValue(indext, "Tên tặng phẩm")
            txtDVT.Text = GridView1.GetRowCellValue(indext, "ĐVT")
            MoButton(True, False, False, True, True, True)
        End If
    End Sub
    Private Sub txtMaTP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTP.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTenTP.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves forward. Left with the caret at position 0 moves back, but only to the code box
    ''' when it is enabled, which it is not during an edit.
    ''' </summary>
    Private Sub txtTenTP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenTP.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDVT.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTenTP.SelectionStart <= 0 Then
            If txtMaTP.Enabled = True Then txtMaTP.Focus()
        End If
    End Sub
    Private Sub txtDVT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDVT.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtDVT.SelectionStart <= 0 Then
            txtTenTP.Select()
        End If
    End Sub
    ''' <summary>
    ''' Only the "phieutangpham" picker value is acted on; any other non-empty value leaves the form
    ''' open.
    ''' </summary>
    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        If txtMaTP.Text = "" Then
            MsgBox("Không có dữ liệu chọn")
        Else
            If bienchonloai = "phieutangpham" Then
                maloaichon = txtMaTP.Text
                tenloaichon = txtTenTP.Text
                Me.Close()
            End If
        End If
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter and a left double-click on the grid act as Choose, but only in picker mode.
    ''' </summary>
    Private Sub gv1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gv1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If bienchonloai <> "" Then cmdChon_Click(sender, e)
        End If
    End Sub
    Private Sub gv1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gv1.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If bienchonloai <> "" Then cmdChon_Click(sender, e)
        End If
    End Sub
End Class
