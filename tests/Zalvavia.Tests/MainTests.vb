''' <summary>The program's start (frmMain), system parameters and exit, as the program runs them.</summary>
Public Class MainTests
    ''' <summary>
    ''' One settings object is shared by every test, so values written here carry over between tests
    ''' in the same run. The empty-settings test reloads what the connection dialog stored, then
    ''' saves blank values back.
    ''' </summary>
    Private Shared ReadOnly Settings As Zalvavia.My.MySettings = Zalvavia.My.MySettings.Default

    ' The program's main window is its default instance (frmCaiDatThamSo reaches it that way).
    Private Shared ReadOnly Property Main As frmMain
        Get
            ' Every read goes through My.Forms. The test and any form that reaches the main window
            ' by its default instance therefore act on the same object.
            Return Zalvavia.My.MyProject.Forms.frmMain
        End Get
    End Property

    ' The licence check comes first on every start here: no licence is registered, so the program
    ' asks whether to register or try, opens the activation dialog (its machine code has no line end)
    ' and goes on as a trial.
    Private Shared Sub PassTheLicencePromptAsATrial()
        ' Closing the activation dialog lets the start carry on as a trial. The pattern \s matches
        ' any whitespace, so a space, tab, carriage return or line feed anywhere in the machine
        ' code fails the test.
        Ui.WhenShown(Of frmKichHoat)(Sub(k)
                                         Assert.DoesNotMatch("\s", k.txtMamay.Text)
                                         k.Close()
                                     End Sub)
    End Sub

    ' Clicks a menu item and checks that it opens its form (closed again at once).
    Private Shared Sub Opens(Of T As Form)(ByVal item As DevExpress.XtraBars.BarButtonItem)
        ' Set inside the handler; it stays False if the click never brings up a form of type T.
        Dim shown = False
        Ui.WhenShown(Of T)(Sub(f)
                               shown = True
                               f.Close()
                           End Sub)
        ' The assertion below needs the form to appear before PerformClick returns.
        item.PerformClick()
        ' Passing the caption as the message makes a failure name the menu item that did not open
        ' its form.
        Assert.True(shown, item.Caption)
    End Sub

    <Fact>
    Public Sub StartWithGoodSettingsFillsTheStatusBarOpensEveryMenuFormAndExitWithYesBacksUp()
        Db.Fresh()
        ' A new random folder means the backup count at the end sees only what this run writes.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' The last value is that folder, where the exit backup must land. The first value is the
        ' unit name the status bar is expected to show after "Cấp cho: ".
        Db.Exec("insert into tbl_confighethong values(N'Cửa hàng An',N'1 Lê Lợi',N'0901',N'Huế',N'',N'',N'',N'',N'',N'',0,N'',0,N'',N'" & folder & "')")
        ' Valid connection settings keep this start away from the connection dialog that the
        ' empty-settings test goes through.
        Settings.servername = servername : Settings.databasename = databasename
        Settings.usenameconnect = taikhoankn : Settings.pasconect = matkhaukn
        ' Set up before the start, because the licence check runs while the main window is being
        ' shown.
        PassTheLicencePromptAsATrial()
        Ui.Run(Sub()
                   Main.Show()
                   Assert.Equal("Phần mềm chưa được đăng ký. Bạn có muốn đăng ký bản quyền hoặc chạy thử không?", Ui.Messages(0))
                   Assert.Equal("Cấp cho: Cửa hàng An", Main.barTenDonvi.Caption)
                   Assert.Equal("Bản dùng thử", Main.barLoaibq.Caption)
                   Assert.Equal("Hạn dùng: 0", Main.barHandung.Caption)
                   ' With no licence, the status bar must show the trial type and a remaining
                   ' period of 0, with a dark red background on that field.
                   Assert.Equal(Color.DarkRed, Main.barHandung.ItemAppearance.Normal.BackColor)
                   ' Every menu item below is clicked once, and Opens closes each form straight
                   ' away.
                   Opens(Of frmCaiDatThamSo)(Main.barThamso) : Opens(Of frmSaoLuu)(Main.barSaoluu) : Opens(Of frmPhucHoi)(Main.barPhuchoi)
                   Opens(Of frmKhachhang)(Main.barKhachhang) : Opens(Of frmMathang)(Main.barMathang) : Opens(Of frmTangpham)(Main.barTangpham)
                   Opens(Of frmPhieubanhang)(Main.barLapphieu) : Opens(Of frmPhieuthuNo)(Main.barThuno)
                   Opens(Of frmTamtinhLai)(Main.barNoquahan) : Opens(Of frmPhieutangpham)(Main.barPhieutangpham)
                   Opens(Of frmPhieuhoiNo)(Main.barPhieuhoi) : Opens(Of frmPhieuGiaodich)(Main.barDonglai)
                   Opens(Of frmThongkeBanhang)(Main.barTKBanhang) : Opens(Of frmThongkeCongno)(Main.barTKCongno)
                   ' The first exit question gets Cancel, and the window must stay visible. The
                   ' second gets Yes, and the window closes.
                   Ui.Answer(DialogResult.Cancel)
                   Main.Close()
                   Assert.True(Main.Visible)
                   Ui.Answer(DialogResult.Yes)
                   Main.Close()
               End Sub)
        ' Exactly one .bak file in the new folder and exactly one default-backup log row are
        ' expected after the two closes.
        Assert.Single(IO.Directory.GetFiles(folder, "*.bak"))
        Assert.Equal(1, Db.Rows("select * from tbl_nhatky where thaotac=N'Sao lưu dữ liệu mặc định'").Rows.Count)
    End Sub

    <Fact>
    Public Sub StartWithEmptySettingsGoesThroughTheConnectionDialog()
        Db.Fresh()
        ' Kept before the settings are blanked, so the values can be typed into the dialog and
        ' compared with what gets stored.
        Dim good = {servername, databasename, taikhoankn, matkhaukn}
        ' With blank connection settings the start cannot connect, so it opens the connection
        ' dialog.
        Settings.servername = "" : Settings.databasename = "" : Settings.usenameconnect = "" : Settings.pasconect = ""
        ' The handler fills in the good values and saves.
        Ui.WhenShown(Of frmCauHinhKetNoi)(Sub(c)
                                              c.txtServer.Text = good(0) : c.txtDatabase.Text = good(1)
                                              c.txtTaikhoan.Text = good(2) : c.txtMatkhau.Text = good(3)
                                              c.cmdLuu.PerformClick()
                                          End Sub)
        PassTheLicencePromptAsATrial()
        Ui.Run(Sub()
                   Main.Show()
                   ' The connection failure is expected first, then the success message after the
                   ' dialog's save.
                   Assert.StartsWith("Tài khoản kết nối dữ liệu không hợp lệ", Ui.Messages(0))
                   Assert.Equal("Kết nối dữ liệu thành công", Ui.Messages(1))
                   Ui.Answer(DialogResult.No)
                   Main.Close()
               End Sub)
        ' Reload rereads the stored settings, so the comparison proves the dialog saved them and
        ' did not only set them in memory.
        Settings.Reload()
        Assert.Equal(good, {Settings.servername, Settings.databasename, Settings.usenameconnect, Settings.pasconect})
        ' Blanks are saved back so the stored settings do not keep the good values.
        Settings.servername = "" : Settings.databasename = "" : Settings.usenameconnect = "" : Settings.pasconect = ""
        Settings.Save()
    End Sub

    <Fact>
    Public Sub SystemParametersAreCheckedSavedAndShownInTheMainWindow()
        Db.Fresh()
        Ui.Run(Sub()
                   ' Each required field is emptied in turn, and each refused save has its own
                   ' message, in the order unit name, address, phone.
                   Dim f As New frmCaiDatThamSo
                   f.Show()
                   f.txtTenDV.Text = ""
                   f.cmdCapnhat.PerformClick()
                   Assert.Equal("Vui lòng nhập tên đơn vị", Ui.LastMessage())
                   f.txtTenDV.Text = "Cửa hàng Bình"
                   f.txtDiachi.Text = ""
                   f.cmdCapnhat.PerformClick()
                   Assert.Equal("Vui lòng nhập địa chỉ đơn vị", Ui.LastMessage())
                   f.txtDiachi.Text = "2 Trần Phú"
                   f.txtDienthoai.Text = ""
                   f.cmdCapnhat.PerformClick()
                   Assert.Equal("Vui lòng nhập điện thoại liên hệ", Ui.LastMessage())
                   f.txtDienthoai.Text = "0902"
                   f.cmdCapnhat.PerformClick()
                   Assert.Equal("Tham số đã được cập nhật xong", Ui.LastMessage())
                   ' A successful save also updates the unit name on the main window's status bar.
                   Assert.Equal("Cấp cho: Cửa hàng Bình", Main.barTenDonvi.Caption)
                   ' A second form changes only the phone number, showing that a second save
                   ' replaces the stored row.
                   f = New frmCaiDatThamSo
                   f.Show()
                   f.txtDienthoai.Text = "0903"
                   f.cmdCapnhat.PerformClick()
               End Sub)
        Dim rows = Db.Rows("select tendv, dienthoaidv from tbl_confighethong")
        ' Two saves leave a single row, which holds the second phone number.
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("0903", rows.Rows(0)(1))
        ' Two log rows for two successful saves means the three refused clicks wrote none.
        Assert.Equal(2, Db.Rows("select * from tbl_nhatky where thaotac=N'Cập nhật tham số hệ thống'").Rows.Count)
    End Sub
End Class
