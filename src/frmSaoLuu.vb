Imports System.Data.SqlClient
''' <summary>
''' Backup (Hệ thống › Sao lưu dữ liệu): backs the database up into the chosen folder (ts_pathsaoluu by
''' default) the way frmMain.query does, then writes the tbl_nhatky row.
''' </summary>
Public Class frmSaoLuu
    Private Sub frmSaoLuu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pathSaoluu.Text = ts_pathsaoluu
    End Sub

    Private Sub pathSaoluu_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathSaoluu.ButtonClick
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathSaoluu.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub cmdSaoluu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaoluu.Click
        Dim kn As New ClassKetnoi
        Try
            ' BACKUP takes no parameters: the names are quoted as frmMain.query does.
            Dim str As String = Trim(Format(Date.Now, "HH-mm-ss-dd-MM-yyyy"))
            Using concon As New SqlConnection("Server=" & servername & ";" & "Database='';User Id=" & taikhoankn & ";Password=" & matkhaukn)
                concon.Open()
                Dim cmdx As New SqlCommand("backup database [" & Replace(databasename, "]", "]]") & "] to disk='" & Replace(pathSaoluu.Text, "'", "''") & "\" & str & ".bak'", concon)
                cmdx.ExecuteNonQuery()
            End Using
            kn.ChaySql("insert into tbl_nhatky values(@p0,N'Sao lưu dữ liệu',@p1)", kn.FortmatNgayMMDDYYHHMMSS(Date.Now), pathSaoluu.Text)
            MsgBox("Sao lưu dữ liệu thành công")
        Catch ex As Exception
            MsgBox("Lỗi trong quá trình sao lưu dữ liệu: " & ex.Message)
        End Try
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
