' Lets the user edit, save, cancel or delete the line items of a sales slip shown in GridView2,
' and checks that the slip header is filled in. The captions of cmdDelete and cmdUpdate serve as
' the mode flag: clicking cmdUpdate while it reads "Sửa" switches cmdDelete to "Lưu" (save), so
' the next cmdDelete click writes the text boxes into row indextct instead of deleting it. Both
' the save path and the delete path refresh the grid summary and then call TINHNO. TextRong
' reports the first empty header field.
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' A "Lưu" caption means the form is in edit mode, so this click saves; any other caption
        ' means delete.
        If cmdDelete.Text = "Lưu" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa có mặt hàng cần lưu")
                txtMaMH.Focus()
                Exit Sub
            End If

            If txtDVT.Text = "" Then
                MsgBox("Chưa chọn đơn vị tính")
                txtDVT.Focus()
                Exit Sub
            End If

            ' Val yields 0 for non-numeric text, so input such as "abc" is rejected here along
            ' with zero and negative values.
            If Val(txtSL.Text) <= 0 Then
                MsgBox("Số lượng không hợp lệ")
                txtSL.Focus()
                Exit Sub
            End If
            If Val(txtDongia.Text) <= 0 Then
                MsgBox("Đơn giá không hợp lệ")
                txtDongia.Focus()
                Exit Sub
            End If
            ' Price, quantity and total go into columns 3, 4 and 5 of row indextct; the total in
            ' txtThanhtien is not validated above.
            GridView2.SetRowCellValue(indextct, GridView2.Columns(3), Val(txtDongia.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(4), Val(txtSL.EditValue))
            GridView2.SetRowCellValue(indextct, GridView2.Columns(5), Val(txtThanhtien.EditValue))

            GridView2.UpdateCurrentRow()
            GridView2.UpdateCurrentRow()
            GridView2.UpdateSummary()
            Call TINHNO()
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            ' Restoring the "Xóa"/"Sửa" captions leaves edit mode, so the next cmdDelete click
            ' deletes again.
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            txtMaMH.Enabled = True
            txtMaMH.Text = ""
            txtMaMH.Focus()
        Else

            ' Or evaluates both conditions; either a missing row selection or an empty slip number
            ' blocks deletion.
            If indextct < 0 Or txtSophieu.Text = "" Then
                MsgBox("Chưa chọn phiếu bán hàng để xóa")
                Exit Sub
            End If

            If MsgBoxResult.Yes = MsgBox("Bạn muốn xóa mặt hàng này không", MsgBoxStyle.YesNo) Then
                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                GridView2.UpdateSummary()
                Call TINHNO()
                cmdDelete.Enabled = False
                cmdUpdate.Enabled = False
                txtMaMH.Text = ""
                ' Resetting to -1 makes a second delete fail the check above until another row is
                ' chosen.
                indextct = -1
                txtMaMH.Focus()
            End If
        End If


    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        If cmdUpdate.Text = "Sửa" Then
            If txtMaMH.Text = "" Then
                MsgBox("Chưa chọn mặt hàng cần sửa")
                gv2.Select()
                Exit Sub
            End If
        End If

        ' The "Sửa" caption enters edit mode; any other caption ("Hủy") cancels and restores the
        ' normal buttons.
        If cmdUpdate.Text = "Sửa" Then
            cmdDelete.Text = "Lưu"
            cmdUpdate.Text = "Hủy"
            cmdAdd.Enabled = False
            txtMaMH.Enabled = False
            txtSL.Focus()
        Else


            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
            cmdAdd.Enabled = True
            cmdDelete.Enabled = False
            cmdUpdate.Enabled = False
            txtMaMH.Enabled = True
            txtMaMH.Text = ""
            txtMaMH.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Returns True at the first empty field, so only one message is shown per call; False means
    ''' all four fields have text.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtSophieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            Return True
        End If

        If dNgaylap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgaylap.Focus()
            Return True
        End If

        If cobHTTT.Text = "" Then
            MsgBox("Chưa có hình thức thanh toán")
            cobHTTT.Focus()
            Return True
        End If

        If txtMaKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        Return False
    End Function

End Class
