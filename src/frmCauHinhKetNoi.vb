''' <summary>
''' Connection settings, opened by frmMain.Ketnoidulieu when a setting is empty or the connection test
''' fails. Saving tests the values with ClassKetnoi.CheckConnect; only a good test stores them in the
''' ModuleBien values and My.Settings. Closing without saving goes back to the start.
''' </summary>
Public Class frmCauHinhKetNoi
    Private Sub frmCauHinhKetNoi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtServer.Text = servername
        txtDatabase.Text = databasename
        txtTaikhoan.Text = taikhoankn
        txtMatkhau.Text = matkhaukn
    End Sub

    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Dim kn As New ClassKetnoi
        If kn.CheckConnect(txtServer.Text, txtDatabase.Text, txtTaikhoan.Text, txtMatkhau.Text) = False Then
            MsgBox("Không kết nối được dữ liệu, vui lòng kiểm tra lại thông tin kết nối")
            Exit Sub
        End If
        servername = txtServer.Text
        databasename = txtDatabase.Text
        taikhoankn = txtTaikhoan.Text
        matkhaukn = txtMatkhau.Text
        My.Settings.servername = servername
        My.Settings.databasename = databasename
        My.Settings.usenameconnect = taikhoankn
        My.Settings.pasconect = matkhaukn
        My.Settings.Save()
        MsgBox("Kết nối dữ liệu thành công")
        Me.Close()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
