Imports System.Data.SqlClient
''' <summary>
''' Restore (Hệ thống › Phục hồi dữ liệu): after a confirmation, replaces the database with the chosen
''' .bak file, over a connection to no database once the pooled connections are cleared.
''' </summary>
Public Class frmPhucHoi
    Private Sub pathPhuchoi_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathPhuchoi.ButtonClick
        OpenFileDialog1.Filter = "Backup|*.bak"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathPhuchoi.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub cmdPhuchoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPhuchoi.Click
        If MsgBox("Dữ liệu hiện tại sẽ được thay bằng dữ liệu sao lưu. Bạn có chắc phục hồi không?", MsgBoxStyle.YesNo, "Thông báo") = MsgBoxResult.No Then Exit Sub
        Try
            ' RESTORE takes no parameters: the names are quoted as frmMain.query quotes BACKUP's.
            SqlConnection.ClearAllPools()
            Using concon As New SqlConnection("Server=" & servername & ";" & "Database='';User Id=" & taikhoankn & ";Password=" & matkhaukn)
                concon.Open()
                Dim cmdx As New SqlCommand("restore database [" & Replace(databasename, "]", "]]") & "] from disk='" & Replace(pathPhuchoi.Text, "'", "''") & "' with replace", concon)
                cmdx.ExecuteNonQuery()
            End Using
            MsgBox("Phục hồi dữ liệu thành công")
        Catch ex As Exception
            MsgBox("Lỗi trong quá trình phục hồi dữ liệu: " & ex.Message)
        End Try
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
