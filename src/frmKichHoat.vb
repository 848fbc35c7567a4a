''' <summary>
''' Activation dialog that frmMain.Docthongtin opens (default instance) when the licence check fails:
''' it shows the machine code, the licence state and the licensee. "Kích hoạt" asks the licence service
''' for this machine's licence; no key is made and no licence is written here (the maker's key derivation
''' is not in these sources), so the dialog only reports the service's refusal.
''' </summary>
Public Class frmKichHoat
    Private Sub frmKichHoat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtMamay.Text = unkey
        lblLoibanquyen.Text = strloibanquyen
        lblTenkh.Text = tenkh
        lblDiachikh.Text = diachikh
        lblDienthoaikh.Text = dienthoaikh
    End Sub

    Private Sub cmdKichhoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKichhoat.Click
        Dim khachhang As New wsvnhanai.WebService
        Dim table_banquyen As DataTable = khachhang.DocTableBanquyen("select top 1 id from tbl_banquyen where sodk=N'" & Replace(unkey, "'", "''") & "' and tenphanmem=N'" & Replace(ts_tenphanmem, "'", "''") & "'")
        If table_banquyen.Rows.Count <= 0 Then
            MsgBox("Máy chủ bản quyền không cấp bản quyền cho máy này, phần mềm chưa được kích hoạt")
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
