' Lets the user pick a record in GridView1 and work on its detail entries, using string-built SQL
' reads through ClassKetnoi. Choosing a grid row by click or key fills the upper fields, works out
' a remaining balance with LoadNogoc and hands the record number to LoadCTP. Tinhno recomputes
' txtTralai from the entry fields, using the moi flag and nolaisua to choose its starting amount.
' MoButton and MoTextP switch the form between browsing and editing, and cmdLuu.Enabled decides
' whether recalculation runs at all. The txtMakhT handlers share makhcu, maloaichon and
' tenloaichon with a frmKhachhang picker dialog to fill txtTenKHT.
Imports System.Data.SqlClient

Partial Public Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form

    Private Sub SetFont()
        With Me
            ' Fonts change only when a font name is configured; the button layout after End If
            ' runs either way.
            If ts_fontName <> "" Then
                Me.Font = ts_myFont
                'GridView1's font 
                gv1.Font = ts_myFont
                GridView1.Appearance.FocusedRow.Font = ts_myFont
                GridView1.Appearance.FocusedCell.Font = ts_myFont
                ' Footer panels get a bold font built from ts_fontName and ts_fontsize instead of
                ' ts_myFont, so totals stand out at the same size.
                GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
                GridView1.Appearance.GroupFooter.Font = ts_myFont
                GridView1.Appearance.GroupPanel.Font = ts_myFont
                GridView1.Appearance.GroupRow.Font = ts_myFont
                GridView1.Appearance.HeaderPanel.Font = ts_myFont
                GridView1.Appearance.HideSelectionRow.Font = ts_myFont
                GridView1.Appearance.OddRow.Font = ts_myFont
                GridView1.Appearance.Row.Font = ts_myFont
                GridView1.Appearance.SelectedRow.Font = ts_myFont
                'gv2's font 
                gv2.Font = ts_myFont
                GridView2.Appearance.FocusedRow.Font = ts_myFont
                GridView2.Appearance.FocusedCell.Font = ts_myFont
                GridView2.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
                GridView2.Appearance.GroupFooter.Font = ts_myFont
                GridView2.Appearance.GroupPanel.Font = ts_myFont
                GridView2.Appearance.GroupRow.Font = ts_myFont
                GridView2.Appearance.HeaderPanel.Font = ts_myFont
                GridView2.Appearance.HideSelectionRow.Font = ts_myFont
                GridView2.Appearance.OddRow.Font = ts_myFont
                GridView2.Appearance.Row.Font = ts_myFont
                GridView2.Appearance.SelectedRow.Font = ts_myFont

                lblTungay.Font = ts_myFont
                lblDenngay.Font = ts_myFont
                lblSophieuhoi.Font = ts_myFont
                lblNgaylaphoi.Font = ts_myFont
                lblNogocHoi.Font = ts_myFont
                lblNolaihoi.Font = ts_myFont
                lblKhachhang.Font = ts_myFont
                lblNgaytinhlaiLansau.Font = ts_myFont
                lblSophieu.Font = ts_myFont
                lblNgaytinh.Font = ts_myFont
                lblNgaylap.Font = ts_myFont
                lblNogoc.Font = ts_myFont
                lblLaisuat.Font = ts_myFont
                lblTragoc.Font = ts_myFont
                lblTralai.Font = ts_myFont
                lblNolai.Font = ts_myFont

                dTungay.Properties.Appearance.Font = ts_myFont
                dTungay.Properties.AppearanceDisabled.Font = ts_myFont
                dTungay.Properties.AppearanceFocused.Font = ts_myFont
                dTungay.Properties.AppearanceReadOnly.Font = ts_myFont

                dDenngay.Properties.Appearance.Font = ts_myFont
                dDenngay.Properties.AppearanceDisabled.Font = ts_myFont
                dDenngay.Properties.AppearanceFocused.Font = ts_myFont
                dDenngay.Properties.AppearanceReadOnly.Font = ts_myFont


                chkNgayHT.Font = ts_myFont
                chkTatToan.Font = ts_myFont


                txtSophieuhoi.Properties.Appearance.Font = ts_myFont
                txtSophieuhoi.Properties.AppearanceDisabled.Font = ts_myFont

                dNgaylaphoi.Properties.Appearance.Font = ts_myFont
                dNgaylaphoi.Properties.AppearanceDisabled.Font = ts_myFont

                txtMaKH.Properties.Appearance.Font = ts_myFont
                txtMaKH.Properties.AppearanceDisabled.Font = ts_myFont


                txtTenKH.Properties.Appearance.Font = ts_myFont
                txtTenKH.Properties.AppearanceDisabled.Font = ts_myFont

                dNgaytinhlaiLansau.Properties.Appearance.Font = ts_myFont
                dNgaytinhlaiLansau.Properties.AppearanceDisabled.Font = ts_myFont
                '-------------------------------------------------------
                ''---------------chuyển font cho controls trên gv1-------------
                '----------------controls no goc hoi-----------------------
                txtNogocHoi.Properties.Appearance.Font = ts_myFont
                txtNogocHoi.Properties.AppearanceDisabled.Font = ts_myFont

                txtNolaihoi.Properties.Appearance.Font = ts_myFont
                txtNolaihoi.Properties.AppearanceDisabled.Font = ts_myFont
                '----------------Controls trên gv2--------------------
                txtSophieu.Properties.Appearance.Font = ts_myFont
                txtSophieu.Properties.AppearanceDisabled.Font = ts_myFont

                dNgaytinh.Properties.Appearance.Font = ts_myFont
                dNgaytinh.Properties.AppearanceDisabled.Font = ts_myFont

                dNgayLap.Properties.Appearance.Font = ts_myFont
                dNgayLap.Properties.AppearanceDisabled.Font = ts_myFont
                dNgayLap.Properties.AppearanceFocused.Font = ts_myFont
                dNgayLap.Properties.AppearanceReadOnly.Font = ts_myFont

                txtNoGoc.Properties.Appearance.Font = ts_myFont
                txtNoGoc.Properties.AppearanceDisabled.Font = ts_myFont

                txtLaisuat.Properties.Appearance.Font = ts_myFont
                txtLaisuat.Properties.AppearanceDisabled.Font = ts_myFont
                txtLaisuat.Properties.AppearanceFocused.Font = ts_myFont
                txtLaisuat.Properties.AppearanceReadOnly.Font = ts_myFont

                txtTragoc.Properties.Appearance.Font = ts_myFont
                txtTragoc.Properties.AppearanceDisabled.Font = ts_myFont
                txtTragoc.Properties.AppearanceFocused.Font = ts_myFont
                txtTragoc.Properties.AppearanceReadOnly.Font = ts_myFont

                txtTralai.Properties.Appearance.Font = ts_myFont
                txtTralai.Properties.AppearanceDisabled.Font = ts_myFont
                txtTralai.Properties.AppearanceFocused.Font = ts_myFont
                txtTralai.Properties.AppearanceReadOnly.Font = ts_myFont

                txtNolai.Properties.Appearance.Font = ts_myFont
                txtNolai.Properties.AppearanceDisabled.Font = ts_myFont
                txtNolai.Properties.AppearanceFocused.Font = ts_myFont
                txtNolai.Properties.AppearanceReadOnly.Font = ts_myFont
                '------------------------------------------------------------

                cmdMoi.Font = ts_myFont
                cmdLuu.Font = ts_myFont
                cmdBoqua.Font = ts_myFont
                cmdXoa.Font = ts_myFont
                cmdSua.Font = ts_myFont
                cmdIn.Font = ts_myFont
                cmdThoat.Font = ts_myFont
                cmdXem.Font = ts_myFont
            End If
            ' Places the buttons left to right with no gaps, each starting where the previous one
            ' ends. Widths may change with the new font, so this runs after it. cmdXem is not part
            ' of this chain.
            cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
            cmdBoqua.Left = cmdLuu.Left + cmdLuu.Width
            cmdXoa.Left = cmdBoqua.Left + cmdBoqua.Width
            cmdSua.Left = cmdXoa.Left + cmdXoa.Width
            cmdIn.Left = cmdSua.Left + cmdSua.Width
            cmdThoat.Left = cmdIn.Left + cmdIn.Width
        End With
    End Sub

    ''' <summary>
    ''' True unlocks the entry fields and hides GridView1's filter row and PanelControl2. False
    ''' reverses this, so filtering is only available while entry is locked. txtTralai is not
    ''' toggled here because Tinhno computes it.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        dNgayLap.Enabled = gt
        txtLaisuat.Enabled = gt
        txtTragoc.Enabled = gt
        txtNolai.Enabled = gt
        If gt Then
            GridView1.OptionsView.ShowAutoFilterRow = False
            PanelControl2.Enabled = False
        Else
            GridView1.OptionsView.ShowAutoFilterRow = True
            PanelControl2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the upper fields. Text and date fields are set to empty, while the two amount editors
    ''' are reset to 0.
    ''' </summary>
    Private Sub XoaTextPHoi()
        txtSophieuhoi.Text = ""
        dNgaylaphoi.Text = ""
        dNgaytinhlaiLansau.Text = ""
        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtNogocHoi.EditValue = 0
        txtNolaihoi.EditValue = 0
    End Sub

    ''' <summary>
    ''' Clears the entry fields. Amounts are reset to 0, not blanked, so Tinhno and the TextChanged
    ''' handlers still find numbers in them.
    ''' </summary>
    Private Sub XoaTextP()
        txtSophieu.Text = ""
        txtNoGoc.EditValue = 0
        txtTragoc.EditValue = 0
        txtTralai.EditValue = 0
        txtNolai.EditValue = 0
        txtLaisuat.EditValue = 0
        dNgayLap.Text = ""
    End Sub

    ''' <summary>
    ''' Arguments map in order to cmdMoi, cmdLuu, cmdBoqua, cmdXoa, cmdSua and cmdIn. cmdThoat and
    ''' cmdXem are never changed here.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub
    '------------------------------------------điều hướng--------------------------------
    Private Sub txtSophieu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSophieu.KeyDown
        ' Enter moves forward through txtSophieu, dNgayLap, txtLaisuat, txtTragoc, txtNolai and
        ' then cmdLuu.
        If e.KeyCode = Keys.Enter Then
            dNgayLap.Focus()
        End If
    End Sub


    Private Sub dNgaylap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dNgayLap.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtLaisuat.Focus()
        ElseIf e.KeyCode = Keys.Left And dNgayLap.SelectionStart <= 0 Then
            txtSophieu.Focus()

        End If
    End Sub

    Private Sub txtLaisuat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLaisuat.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtTragoc.Focus()
        ElseIf e.KeyCode = Keys.Left And txtLaisuat.SelectionStart <= 0 Then
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub txtTragoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTragoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNolai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTragoc.SelectionStart <= 0 Then
            txtLaisuat.Focus()
        End If
    End Sub


    ''' <summary>
    ''' txtTralai is outside the Enter chain, because txtTragoc jumps straight to txtNolai. It is
    ''' only reached by mouse or Tab, and from it Enter and Left rejoin the chain.
    ''' </summary>
    Private Sub txtTralai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTralai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNolai.Focus()
        ElseIf e.KeyCode = Keys.Left And txtTralai.SelectionStart <= 0 Then
            txtTragoc.Focus()
        End If
    End Sub


    Private Sub txtNolai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNolai.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdLuu.Focus()
        ElseIf e.KeyCode = Keys.Left And txtNolai.SelectionStart <= 0 Then
            ' Going back skips txtTralai, matching the forward order.
            txtTragoc.Focus()
        End If
    End Sub

    Private Sub cmdLuu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdLuu.KeyDown
        If e.KeyCode = Keys.Left Then
            txtNolai.Focus()
        End If
    End Sub
    '----------------------------------------------------------------
    Private Sub txtMakhT_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.Enter
        ' Remembers the code on entry so Leave can skip the database lookup when the code was not
        ' changed. maloaichon is cleared so a picker closed without a choice returns an empty
        ' code.
        makhcu = txtMakhT.Text
        maloaichon = ""
    End Sub


    Private Sub txtMakhT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMakhT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMakhT.Text = "" Then
                ' With an empty code, Enter opens the frmKhachhang picker modally after setting
                ' bienchonloai. The chosen code and name are then read back from maloaichon and
                ' tenloaichon.
                bienchonloai = "phieudonglai"
                Dim fkh As New frmKhachhang
                fkh.StartPosition = FormStartPosition.CenterScreen
                fkh.ShowDialog()
                txtMakhT.Text = maloaichon
                txtTenKHT.Text = tenloaichon
            End If
            ' Focus moves to cmdXem whether or not the picker ran. The Leave that follows checks
            ' the new code against makhcu, so a code picked here is looked up again.
            cmdXem.Focus()
        End If
    End Sub

    Private Sub txtMakhT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.Leave
        ' Runs the lookup only for a non-empty code that differs from the one saved on Enter.
        If txtMakhT.Text <> "" Then
            If txtMakhT.Text <> makhcu Then
                Dim ketnoi As New ClassKetnoi
                Dim doc As SqlDataReader
                Dim Strsql = "SELECT makh, tenkh FROM dbo.tbl_khachhang where makh=N'" & txtMakhT.Text.Replace("'", "''") & "'"
                doc = ketnoi.ExeCuteReader(Strsql)
                If doc.Read Then
                    ' On a match, both fields are overwritten with the values stored in
                    ' tbl_khachhang.
                    txtMakhT.Text = doc.GetString(0)
                    txtTenKHT.Text = doc.GetString(1)
                    doc.Close()
                Else
                    doc.Close()
                    MsgBox("Không tìm thấy khách hàng có mã số: " & txtMakhT.Text)
                    ' An unknown code is cleared and focus is sent back. Clearing it fires
                    ' TextChanged, which also blanks txtTenKHT.
                    txtMakhT.Text = ""
                    txtMakhT.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtMakhT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.TextChanged
        If txtMakhT.Text = "" Then
            txtTenKHT.Text = ""
        End If
    End Sub
    '---------------------------------------------------------------
    Private Function LoadNogoc(ByVal sophieu As String) As Double
        Dim ketnoi As New ClassKetnoi
        Dim doc As SqlDataReader
        ' Because of GROUP BY, a record with no rows returns no row at all rather than a NULL sum,
        ' which the Else branch treats as 0 paid.
        Dim st As String = "select sum(tragoc) from tbl_giaodichtienhoi where sophieuhoi=N'" & sophieu.Replace("'", "''") & "' group by sophieuhoi"
        doc = ketnoi.ExeCuteReader(st)
        Dim tientra As Double
        If doc.Read Then
            tientra = doc.GetValue(0)
            doc.Close()
        Else
            tientra = 0
            doc.Close()
        End If
        Dim tienhoi As Double
        st = "select tienhoi from tbl_phieuhoi where sophieu=N'" & sophieu.Replace("'", "''") & "'"
        doc = ketnoi.ExeCuteReader(st)
        If doc.Read Then
            tienhoi = doc.GetValue(0)
            doc.Close()
        Else
            ' A record number missing from tbl_phieuhoi counts as 0, so the result can go negative
            ' if payments exist.
            tienhoi = 0
            doc.Close()
        End If
        Return tienhoi - tientra
    End Function
    '-------------------------------------------------------------------
    Private Function LoadNolai(ByVal sophieu As String) As Double
        Dim ketnoi As New ClassKetnoi
        Dim doc As SqlDataReader
        Dim st As String = "select top 1 nolai from tbl_giaodichtienhoi where sophieuhoi=N'" & sophieu.Replace("'", "''") & "' order by ngaylap DESC"
        doc = ketnoi.ExeCuteReader(st)
        If doc.Read Then
            LoadNolai = doc.GetValue(0)
            doc.Close()
        Else
            LoadNolai = 0
            doc.Close()
        End If
    End Function


    ''' <summary>
    ''' Same as LoadNolai, but only counts rows dated strictly before dNgayLap. dNgayLap must hold a
    ''' value CDate can convert, or the call fails before any query runs.
    ''' </summary>
    Private Function LoadNolaiS(ByVal sophieu As String) As Double
        Dim ketnoi As New ClassKetnoi
        Dim doc As SqlDataReader
        Dim st As String = "select top 1 nolai from tbl_giaodichtienhoi where sophieuhoi=N'" & sophieu.Replace("'", "''") & "' and ngaylap<'" & ketnoi.FortmatNgayMMDDYYHHMMSS(CDate(dNgayLap.EditValue)) & "' order by ngaylap DESC"
        doc = ketnoi.ExeCuteReader(st)
        If doc.Read Then
            LoadNolaiS = doc.GetValue(0)
            doc.Close()
        Else
            LoadNolaiS = 0
            doc.Close()
        End If
    End Function

    ''' <summary>
    ''' Leave and LostFocus both call Tinhno, so leaving the date field may compute twice. The
    ''' result is the same because Tinhno only reads the fields.
    ''' </summary>
    Private Sub dNgayLap_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNgayLap.Leave
        Tinhno()
    End Sub

    Private Sub dNgayLap_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNgayLap.LostFocus
        Tinhno()
    End Sub

    Private Sub txtLaisuat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLaisuat.TextChanged
        ' The Enabled check stops recalculation when code fills these fields while they are
        ' locked, such as XoaTextP or loading a row.
        If txtLaisuat.Enabled Then
            Tinhno()
        End If
    End Sub

    Private Sub txtNolai_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNolai.TextChanged
        If txtNolai.Enabled Then
            Tinhno()
        End If
    End Sub

    Private Sub Tinhno()
        ' Recalculates only while cmdLuu is enabled, so browsing and loaded values are never
        ' changed.
        If cmdLuu.Enabled Then
            ' A new entry (moi) starts from the record's outstanding amount in txtNolaihoi. An
            ' edit starts from nolaisua instead.
            If moi Then
                ' The result is the start amount plus txtNoGoc times (txtLaisuat / 100 / 30) per
                ' day, over an inclusive day count, minus txtNolai. Example: start 50,000,
                ' txtNoGoc 1,000,000, txtLaisuat 3, dNgayLap nine days after dNgaytinh. That gives
                ' 10 days at 1,000 per day, so 50,000 + 10,000 - 20,000 in txtNolai = 40,000.
                txtTralai.EditValue = txtNolaihoi.EditValue + ((txtNoGoc.EditValue * (txtLaisuat.EditValue / 100 / 30)) * (DateDiff(DateInterval.Day, CDate(dNgaytinh.EditValue), CDate(dNgayLap.EditValue)) + 1)) - txtNolai.EditValue
            Else
                txtTralai.EditValue = nolaisua + ((txtNoGoc.EditValue * (txtLaisuat.EditValue / 100 / 30)) * (DateDiff(DateInterval.Day, CDate(dNgaytinh.EditValue), CDate(dNgayLap.EditValue)) + 1)) - txtNolai.EditValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyUp gives arrow-key moves the same loading as RowClick, whose body is identical; any
    ''' change must be made in both. Negative row handles, which are not data rows, are ignored.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        ' The cmdMoi.Enabled check also blocks row changes once a selected row has disabled
        ' cmdMoi, until other code enables it again.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSophieuhoi.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgaylaphoi.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            ' The principal shown is computed from the database by LoadNogoc, not taken from a
            ' grid column, so it reflects every recorded repayment.
            txtNogocHoi.EditValue = LoadNogoc(GridView1.GetRowCellValue(indext, "Số phiếu"))
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
            txtNolaihoi.EditValue = GridView1.GetRowCellValue(indext, "Nợ lãi")
            dNgaytinhlaiLansau.EditValue = GridView1.GetRowCellValue(indext, "Ngày tính lãi")
            ' A TT value of 0 keeps cmdMoi enabled. Any other value disables it, preventing a new
            ' entry on that record and freezing row selection as noted above.
            trangthaisua = GridView1.GetRowCellValue(indext, "TT")
            If trangthaisua = 0 Then
                cmdMoi.Enabled = True
            Else
                cmdMoi.Enabled = False
            End If
            ' Loads the detail rows for the record just shown, using the number placed in
            ' txtSophieuhoi above.
            LoadCTP(txtSophieuhoi.Text)
        End If
    End Sub

    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            txtSophieuhoi.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
            dNgaylaphoi.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
            txtNogocHoi.EditValue = LoadNogoc(GridView1.GetRowCellValue(indext, "Số phiếu"))
            txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
            txtNolaihoi.EditValue = GridView1.GetRowCellValue(indext, "Nợ lãi")
            dNgaytinhlaiLansau.EditValue = GridView1.GetRowCellValue(indext, "Ngày tính lãi")
            trangthaisua = GridView1.GetRowCellValue(indext, "TT")
            If trangthaisua = 0 Then
                cmdMoi.Enabled = True
            Else
                cmdMoi.Enabled = False
            End If
            LoadCTP(txtSophieuhoi.Text)
        End If
    End Sub
End Class
