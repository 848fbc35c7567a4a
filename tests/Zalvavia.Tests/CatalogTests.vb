Imports DevExpress.XtraGrid.Columns

''' <summary>The catalog forms (customers, items, gifts) and the ClassKetnoi calls they rest on.</summary>
Public Class CatalogTests
    ''' <summary>
    ''' Creating and showing the form runs its Load code, so its grid and fields are filled before
    ''' the test presses any button; every caller here does this inside Ui.Run.
    ''' </summary>
    Private Function Open(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub CheckConnectAcceptsGoodSettingsAndRefusesAMissingDatabase()
        Db.Fresh()
        Dim good = connectstring
        ' A separate ClassKetnoi given a database name that does not exist must answer False, and
        ' must not throw.
        Assert.False(New ClassKetnoi().CheckConnect(servername, databasename & "_missing", taikhoankn, matkhaukn))
        Assert.True(Kn.CheckConnect(servername, databasename, taikhoankn, matkhaukn))
        ' Neither the refused check nor the accepted one may leave a different connection string
        ' behind, since Db.Rows and every later query go through connectstring.
        Assert.Equal(good, connectstring)
    End Sub

    <Fact>
    Public Sub NextIdContinuesFromTheHighestCodeAndStartsAtOne()
        Db.Fresh()
        ' On an empty table the width alone sets the code: five digits, starting at 1.
        Assert.Equal("00001", Kn.NextId("tbl_khachhang", "makh", 5))
        Db.Exec("insert into tbl_khachhang values(N'KH009',N'A',N'B',N'',''),(N'KH041',N'C',N'D',N'','')")
        ' The highest code, KH041, decides: its numeric tail goes up by one and its prefix and
        ' width are kept, so KH009 plays no part.
        Assert.Equal("KH042", Kn.NextId("tbl_khachhang", "makh", 5))
        Dim yy = Right(CStr(Now.Year), 2)
        ' NextIdN puts the last two digits of the current year before a five-digit counter, so the
        ' first number of a year is those digits followed by 00001.
        Assert.Equal(yy & "00001", Kn.NextIdN("tbl_giaodichtienhoi", "sophieu", 5))
    End Sub

    <Fact>
    Public Sub LoadConfigReadsTheSystemParameters()
        Db.Fresh()
        ' Columns go by position: the eleventh value, 9.75, is the font size and the last one,
        ' /tmp, is the backup folder.
        Db.Exec("insert into tbl_confighethong values(N'Cửa hàng An',N'1 Lê Lợi',N'0901',N'Huế',N'123',N'456',N'Chủ',N'VCB',N'',N'Tahoma',9.75,N'Arial',8,N'',N'/tmp')")
        Ui.Run(Sub() Kn.LoadConfig())
        Assert.Equal("Cửa hàng An", ts_tendonvi)
        ' 9.75 is exact in binary, so the Single literal, the stored size and the built font's
        ' size can match exactly.
        Assert.Equal(9.75!, ts_fontsize)
        Assert.Equal(9.75!, ts_myFont.Size)
        Assert.Equal("/tmp", ts_pathsaoluu)
    End Sub

    <Fact>
    Public Sub CustomerIsAddedEditedAndDeletedWithItsLog()
        Db.Fresh()
        Ui.Run(Sub()
                   Dim f = Open(Of frmKhachhang)()
                   f.cmdMoi.PerformClick()
                   ' With the table empty, the new code follows NextId's rule and comes out as
                   ' 00001.
                   Assert.Equal("00001", f.txtMaKH.Text)
                   f.txtTenKH.Text = "Nguyễn An"
                   f.txtDiachi.Text = "Huế"
                   f.txtDienthoai.Text = "0905"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.cmdSua.PerformClick()
                   f.txtTenKH.Text = "Nguyễn Văn An"
                   ' Sua followed by Luu updates the row under the same code rather than adding
                   ' one, as the query below checks.
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   Assert.Equal("Nguyễn Văn An", Db.Scalar("select tenkh from tbl_khachhang where makh=N'00001'"))
                   f.cmdXoa.PerformClick()
                   ' The confirmation question is the last message; with no Ui.Answer given, the
                   ' deletion goes ahead, as the empty grid and table show.
                   Assert.Equal("Bạn có chắc xóa khách hàng này không?", Ui.LastMessage())
                   Assert.Equal(0, f.GridView1.RowCount)
                   f.Close()
               End Sub)
        Assert.Equal(0, Db.Rows("select * from tbl_khachhang").Rows.Count)
        Dim log = Db.Rows("select * from tbl_nhatky order by 1")
        ' Sorted by its first column, the log holds exactly one row per action, in the order add,
        ' edit, delete.
        Assert.Equal({"Thêm mới khách hàng", "Cập nhật thông tin khách hàng", "Xóa khách hàng"}, log.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))).ToArray())
    End Sub

    <Fact>
    Public Sub CustomerChecksRefuseEmptyFieldsDuplicatesAndCodesInUse()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH001',N'Bình',N'Huế',N'0905','')")
        Db.Exec("insert into tbl_congnoban values('01/02/2026 08:00:00',N'KH001',100,0,0,0,100)")
        Ui.Run(Sub()
                   Dim f = Open(Of frmKhachhang)()
                   f.cmdMoi.PerformClick()
                   ' The checks run in a fixed order: name, then address, then duplicate code,
                   ' then duplicate phone; each step below fills in only what the previous message
                   ' asked for.
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có họ tên khách hàng", Ui.LastMessage())
                   f.txtTenKH.Text = "Lan"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có địa chỉ khách hàng", Ui.LastMessage())
                   f.txtDiachi.Text = "Huế"
                   ' A lowercase copy of KH001 is still refused, so the code comparison ignores
                   ' case.
                   f.txtMaKH.Text = "kh001"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Khách hàng trùng mã số", Ui.LastMessage())
                   f.txtMaKH.Text = "KH002"
                   ' The new code is now free, but the phone number matches KH001's.
                   f.txtDienthoai.Text = "0905"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Khách hàng trùng điện thoại", Ui.LastMessage())
                   ' Boqua drops the unsaved entry, so Xoa then acts on the listed KH001, which
                   ' the tbl_congnoban row seeded above keeps in use.
                   f.cmdBoqua.PerformClick()
                   f.cmdXoa.PerformClick()
                   Assert.StartsWith("Khách hàng đã sử dụng", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' Nothing was saved or deleted: only the seeded customer remains.
        Assert.Equal(1L, CLng(Db.Scalar("select count(*) from tbl_khachhang")))
    End Sub

    <Fact>
    Public Sub CustomerListFiltersAndThePickerHandsTheChoiceBack()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH001',N'Bình',N'Huế',N'',''),(N'KH002',N'An',N'Vinh',N'','')")
        Ui.Run(Sub()
                   ' A non-empty bienchonloai makes cmdChon hand the chosen row back through
                   ' maloaichon and tenloaichon and then clear the flag, as the assertions after
                   ' Ui.Run check.
                   bienchonloai = "phieubanhang"
                   Dim f = Open(Of frmKhachhang)()
                   Assert.Equal(2, f.GridView1.RowCount)
                   ' A Contains filter on the name column keeps only the row whose name holds
                   ' "bì".
                   f.GridView1.SetAutoFilterValue(f.GridView1.Columns("Tên khách hàng"), "bì", AutoFilterCondition.Contains)
                   Assert.Equal(1, f.GridView1.RowCount)
                   ' Filtering alone puts no row into the edit fields.
                   Assert.Equal("", f.txtMaKH.Text)
                   f.GridView1.PerformRowClick(0)
                   f.cmdChon.PerformClick()
                   ' After cmdChon the picker is closed, or at least hidden.
                   Assert.True(f.IsDisposed OrElse Not f.Visible)
               End Sub)
        Assert.Equal("KH001", maloaichon)
        Assert.Equal("Bình", tenloaichon)
        Assert.Equal("", bienchonloai)
    End Sub

    <Fact>
    Public Sub ItemIsAddedEditedRefusedWhileInUseAndPicked()
        Db.Fresh()
        Ui.Run(Sub()
                   Dim f = Open(Of frmMathang)()
                   f.cmdMoi.PerformClick()
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có họ tên mặt hàng", Ui.LastMessage())
                   f.txtTenMH.Text = "Gạo"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có đơn vị tính", Ui.LastMessage())
                   f.txtDVT.Text = "kg"
                   f.txtGiaban.Text = "18000"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.cmdMoi.PerformClick()
                   ' Typing the code the first item was given makes the save a duplicate, even
                   ' with a different name.
                   f.txtMaMH.Text = "00001"
                   f.txtTenMH.Text = "Muối"
                   f.txtDVT.Text = "kg"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Mặt hàng trùng mã số", Ui.LastMessage())
                   f.cmdBoqua.PerformClick()
                   ' After Boqua, Sua edits the first item again, so only its price changes.
                   f.cmdSua.PerformClick()
                   f.txtGiaban.Text = "20000"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   Db.Exec("insert into tbl_phieubanhang values(N'P1','03/10/2026 09:00:00',N'Tiền mặt',20000,0,20000,0,N'KH1',0)")
                   ' A tbl_ctphieuban row referring to item 00001 puts it in use, so the delete
                   ' below is refused.
                   Db.Exec("insert into tbl_ctphieuban values(N'P1',N'00001',1,20000,20000,1)")
                   f.cmdXoa.PerformClick()
                   Assert.StartsWith("Mặt hàng đã sử dụng", Ui.LastMessage())
                   f.Close()
                   bienchonloai = "phieubanhang"
                   ' Reopened with bienchonloai set, the form works as a picker: clicking the only
                   ' row and pressing Chon hands back its name.
                   f = Open(Of frmMathang)()
                   f.GridView1.PerformRowClick(0)
                   f.cmdChon.PerformClick()
               End Sub)
        Assert.Equal(20000D, CDec(Db.Scalar("select giaban from tbl_mathang where mamh=N'00001'")))
        Assert.Equal("Gạo", tenloaichon)
        ' Two log rows, for the add and the edit; the refused saves and the refused delete write
        ' nothing.
        Assert.Equal(2L, CLng(Db.Scalar("select count(*) from tbl_nhatky")))
    End Sub

    <Fact>
    Public Sub GiftIsAddedEditedDeletedAndPicked()
        Db.Fresh()
        Ui.Run(Sub()
                   Dim f = Open(Of frmTangpham)()
                   ' The log time parses whatever the clock shows (every part zero-padded).
                   Date.ParseExact(f.ngaythaotac(), "MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                   f.cmdMoi.PerformClick()
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có họ tên tặng phẩm", Ui.LastMessage())
                   f.txtTenTP.Text = "Nón"
                   f.txtDVT.Text = "cái"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.cmdMoi.PerformClick()
                   f.txtMaTP.Text = "00001"
                   f.txtTenTP.Text = "Ô"
                   f.txtDVT.Text = "cái"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Tặng phẩm trùng mã số", Ui.LastMessage())
                   f.cmdBoqua.PerformClick()
                   f.cmdSua.PerformClick()
                   f.txtTenTP.Text = "Nón lá"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   f.Close()
                   bienchonloai = "phieutangpham"
                   f = Open(Of frmTangpham)()
                   f.GridView1.PerformRowClick(0)
                   f.cmdChon.PerformClick()
                   f = Open(Of frmTangpham)()
                   ' The No answer cancels only this delete: the row stays, and the next Xoa, with
                   ' no answer set, removes it.
                   Ui.Answer(DialogResult.No)
                   f.cmdXoa.PerformClick()
                   Assert.Equal(1, f.GridView1.RowCount)
                   f.cmdXoa.PerformClick()
                   Assert.Equal(0, f.GridView1.RowCount)
                   f.Close()
               End Sub)
        ' The picker handed back the edited name, not the first one.
        Assert.Equal("Nón lá", tenloaichon)
        Assert.Equal(0L, CLng(Db.Scalar("select count(*) from tbl_tangpham")))
        ' Three log rows, for the add, the edit and the delete that went through; the cancelled
        ' delete logs nothing.
        Assert.Equal(3L, CLng(Db.Scalar("select count(*) from tbl_nhatky")))
    End Sub
End Class
