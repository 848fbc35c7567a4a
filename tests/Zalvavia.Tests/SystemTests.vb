''' <summary>The system menu's dialogs: connection settings, activation, backup and restore.</summary>
Public Class SystemTests
    <Fact>
    Public Sub ConnectionSettingsThatFailTheTestAreRefused()
        Db.Fresh()
        ' The database name that works is kept so the two failing attempts can be built from it.
        Dim good = databasename
        Ui.Run(Sub()
                   Dim f As New frmCauHinhKetNoi
                   f.Show()
                   ' A database that does not exist fails the connection test, so saving is
                   ' refused and the form stays open.
                   f.txtDatabase.Text = good & "_missing"
                   f.cmdLuu.PerformClick()
                   Assert.True(f.Visible)
                   f.txtDatabase.Text = good
                   ' The right database with a wrong password fails the test in the same way.
                   f.txtMatkhau.Text = "sai"
                   f.cmdLuu.PerformClick()
                   Assert.True(f.Visible)
                   f.Close()
               End Sub)
        Kn.CheckConnect(servername, databasename, taikhoankn, matkhaukn) ' the failed test left its connection string
        Assert.Equal(good, databasename)
        ' Each refused save adds exactly one connection-failure message, so two are expected.
        Assert.Equal(2, Ui.Messages.Where(Function(m) m.StartsWith("Không kết nối được dữ liệu")).Count())
    End Sub

    <Fact>
    Public Sub ActivationIsRefused()
        Db.Fresh()
        ' The form is expected to show this machine's CPU ID, taken from unkey, in its
        ' machine-code box.
        unkey = FunctionUS.GetCPUID()
        strloibanquyen = "Bản quyền chưa đăng ký"
        Ui.Run(Sub()
                   Dim f As New frmKichHoat
                   f.Show()
                   Assert.Equal(unkey, f.txtMamay.Text)
                   f.cmdKichhoat.PerformClick()
                   f.Close()
               End Sub)
        Assert.StartsWith("Máy chủ bản quyền không cấp bản quyền", Ui.LastMessage())
    End Sub

    <Fact>
    Public Sub BackupWritesAFileIntoTheBackupFolderAndLogsIt()
        Db.Fresh()
        ' A new, uniquely named temp folder means the .bak written by the backup is the only file
        ' there.
        ts_pathsaoluu = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Ui.Run(Sub()
                   Dim f As New frmSaoLuu
                   f.Show()
                   f.cmdSaoluu.PerformClick()
                   f.Close()
               End Sub)
        Assert.Equal("Sao lưu dữ liệu thành công", Ui.LastMessage())
        Assert.Single(IO.Directory.GetFiles(ts_pathsaoluu, "*.bak"))
        ' A successful backup writes exactly one log row for the backup operation.
        Assert.Equal(1, Db.Rows("select * from tbl_nhatky where thaotac=N'Sao lưu dữ liệu'").Rows.Count)
    End Sub

    <Fact>
    Public Sub RestoreBringsBackACustomerDeletedAfterTheBackup()
        Db.Fresh()
        Dim bak = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".bak")
        Db.Exec("insert into tbl_khachhang values(N'KH001',N'Nguyễn An',N'Huế',N'0905','')")
        ' The backup is taken while KH001 exists and the delete comes after it, so only a restore
        ' can bring the customer back.
        Db.Exec("backup database [" & databasename & "] to disk='" & bak & "'")
        Db.Exec("delete from tbl_khachhang")
        Ui.Run(Sub()
                   Dim f As New frmPhucHoi
                   f.Show()
                   f.pathPhuchoi.Text = bak
                   f.cmdPhuchoi.PerformClick()
                   f.Close()
               End Sub)
        Assert.Equal("Phục hồi dữ liệu thành công", Ui.LastMessage())
        Assert.Equal("Nguyễn An", Db.Scalar("select tenkh from tbl_khachhang where makh=N'KH001'"))
    End Sub
End Class
