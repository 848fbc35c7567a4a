<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.barHethong = New DevExpress.XtraBars.BarButtonItem()
        Me.popHethong = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barThamso = New DevExpress.XtraBars.BarButtonItem()
        Me.barSaoluu = New DevExpress.XtraBars.BarButtonItem()
        Me.barPhuchoi = New DevExpress.XtraBars.BarButtonItem()
        Me.barDanhmuc = New DevExpress.XtraBars.BarButtonItem()
        Me.popDanhmuc = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barKhachhang = New DevExpress.XtraBars.BarButtonItem()
        Me.barMathang = New DevExpress.XtraBars.BarButtonItem()
        Me.barTangpham = New DevExpress.XtraBars.BarButtonItem()
        Me.barBanhang = New DevExpress.XtraBars.BarButtonItem()
        Me.popBanhang = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barLapphieu = New DevExpress.XtraBars.BarButtonItem()
        Me.barThuno = New DevExpress.XtraBars.BarButtonItem()
        Me.barNoquahan = New DevExpress.XtraBars.BarButtonItem()
        Me.barPhieutangpham = New DevExpress.XtraBars.BarButtonItem()
        Me.barTienhoi = New DevExpress.XtraBars.BarButtonItem()
        Me.popTienhoi = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barPhieuhoi = New DevExpress.XtraBars.BarButtonItem()
        Me.barDonglai = New DevExpress.XtraBars.BarButtonItem()
        Me.barThongke = New DevExpress.XtraBars.BarButtonItem()
        Me.popThongke = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.barTKBanhang = New DevExpress.XtraBars.BarButtonItem()
        Me.barTKCongno = New DevExpress.XtraBars.BarButtonItem()
        Me.barThoat = New DevExpress.XtraBars.BarButtonItem()
        Me.barLogo = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barTenDonvi = New DevExpress.XtraBars.BarButtonItem()
        Me.barLoaibq = New DevExpress.XtraBars.BarButtonItem()
        Me.barHandung = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barTattoan = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popHethong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popDanhmuc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popBanhang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popTienhoi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popThongke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barHethong, Me.barDanhmuc, Me.barBanhang, Me.barTienhoi, Me.barThongke, Me.barThoat, Me.barLogo, Me.barThamso, Me.barKhachhang, Me.barMathang, Me.barLapphieu, Me.barThuno, Me.barPhieuhoi, Me.barDonglai, Me.barTattoan, Me.barTKBanhang, Me.barTKCongno, Me.barTenDonvi, Me.barLoaibq, Me.barHandung, Me.barSaoluu, Me.barPhuchoi, Me.barNoquahan, Me.barTangpham, Me.barPhieutangpham})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 25
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar2
        '
        Me.Bar2.BarAppearance.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar2.BarAppearance.Disabled.Options.UseFont = True
        Me.Bar2.BarAppearance.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Bar2.BarAppearance.Hovered.Options.UseFont = True
        Me.Bar2.BarAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Bar2.BarAppearance.Normal.Options.UseFont = True
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.FloatLocation = New System.Drawing.Point(106, 138)
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barHethong, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barDanhmuc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barBanhang, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barTienhoi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barThongke, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barThoat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.barLogo)})
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.MinHeight = 50
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'barHethong
        '
        Me.barHethong.ActAsDropDown = True
        Me.barHethong.AllowRightClickInMenu = False
        Me.barHethong.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barHethong.Caption = "Hệ thống"
        Me.barHethong.DropDownControl = Me.popHethong
        Me.barHethong.Glyph = CType(resources.GetObject("barHethong.Glyph"), System.Drawing.Image)
        Me.barHethong.Id = 0
        Me.barHethong.Name = "barHethong"
        '
        'popHethong
        '
        Me.popHethong.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barThamso, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.barSaoluu), New DevExpress.XtraBars.LinkPersistInfo(Me.barPhuchoi)})
        Me.popHethong.Manager = Me.BarManager1
        Me.popHethong.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popHethong.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.popHethong.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popHethong.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.popHethong.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popHethong.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.popHethong.Name = "popHethong"
        '
        'barThamso
        '
        Me.barThamso.Caption = "Tham số"
        Me.barThamso.Glyph = CType(resources.GetObject("barThamso.Glyph"), System.Drawing.Image)
        Me.barThamso.Id = 7
        Me.barThamso.Name = "barThamso"
        '
        'barSaoluu
        '
        Me.barSaoluu.Caption = "Sao lưu dữ liệu"
        Me.barSaoluu.Glyph = CType(resources.GetObject("barSaoluu.Glyph"), System.Drawing.Image)
        Me.barSaoluu.Id = 20
        Me.barSaoluu.Name = "barSaoluu"
        '
        'barPhuchoi
        '
        Me.barPhuchoi.Caption = "Phục hồi dữ liệu"
        Me.barPhuchoi.Glyph = CType(resources.GetObject("barPhuchoi.Glyph"), System.Drawing.Image)
        Me.barPhuchoi.Id = 21
        Me.barPhuchoi.Name = "barPhuchoi"
        '
        'barDanhmuc
        '
        Me.barDanhmuc.ActAsDropDown = True
        Me.barDanhmuc.AllowRightClickInMenu = False
        Me.barDanhmuc.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barDanhmuc.Caption = "Danh mục"
        Me.barDanhmuc.DropDownControl = Me.popDanhmuc
        Me.barDanhmuc.Glyph = CType(resources.GetObject("barDanhmuc.Glyph"), System.Drawing.Image)
        Me.barDanhmuc.Id = 1
        Me.barDanhmuc.Name = "barDanhmuc"
        '
        'popDanhmuc
        '
        Me.popDanhmuc.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barKhachhang), New DevExpress.XtraBars.LinkPersistInfo(Me.barMathang), New DevExpress.XtraBars.LinkPersistInfo(Me.barTangpham)})
        Me.popDanhmuc.Manager = Me.BarManager1
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popDanhmuc.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.popDanhmuc.Name = "popDanhmuc"
        '
        'barKhachhang
        '
        Me.barKhachhang.Caption = "Khách hàng"
        Me.barKhachhang.Glyph = CType(resources.GetObject("barKhachhang.Glyph"), System.Drawing.Image)
        Me.barKhachhang.Id = 8
        Me.barKhachhang.Name = "barKhachhang"
        '
        'barMathang
        '
        Me.barMathang.Caption = "Mặt hàng"
        Me.barMathang.Glyph = CType(resources.GetObject("barMathang.Glyph"), System.Drawing.Image)
        Me.barMathang.Id = 9
        Me.barMathang.Name = "barMathang"
        '
        'barTangpham
        '
        Me.barTangpham.Caption = "Tăng phẩm"
        Me.barTangpham.Glyph = CType(resources.GetObject("barTangpham.Glyph"), System.Drawing.Image)
        Me.barTangpham.Id = 23
        Me.barTangpham.Name = "barTangpham"
        '
        'barBanhang
        '
        Me.barBanhang.ActAsDropDown = True
        Me.barBanhang.AllowRightClickInMenu = False
        Me.barBanhang.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barBanhang.Caption = "Bán hàng"
        Me.barBanhang.DropDownControl = Me.popBanhang
        Me.barBanhang.Glyph = CType(resources.GetObject("barBanhang.Glyph"), System.Drawing.Image)
        Me.barBanhang.Id = 2
        Me.barBanhang.Name = "barBanhang"
        '
        'popBanhang
        '
        Me.popBanhang.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barLapphieu), New DevExpress.XtraBars.LinkPersistInfo(Me.barThuno), New DevExpress.XtraBars.LinkPersistInfo(Me.barPhieutangpham), New DevExpress.XtraBars.LinkPersistInfo(Me.barNoquahan)})
        Me.popBanhang.Manager = Me.BarManager1
        Me.popBanhang.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popBanhang.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.popBanhang.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popBanhang.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.popBanhang.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popBanhang.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.popBanhang.Name = "popBanhang"
        '
        'barLapphieu
        '
        Me.barLapphieu.Caption = "Lập phiếu"
        Me.barLapphieu.Glyph = CType(resources.GetObject("barLapphieu.Glyph"), System.Drawing.Image)
        Me.barLapphieu.Id = 10
        Me.barLapphieu.Name = "barLapphieu"
        '
        'barThuno
        '
        Me.barThuno.Caption = "Thu nợ"
        Me.barThuno.Glyph = CType(resources.GetObject("barThuno.Glyph"), System.Drawing.Image)
        Me.barThuno.Id = 11
        Me.barThuno.Name = "barThuno"
        '
        'barNoquahan
        '
        Me.barNoquahan.Caption = "Nợ quá hạn"
        Me.barNoquahan.Glyph = CType(resources.GetObject("barNoquahan.Glyph"), System.Drawing.Image)
        Me.barNoquahan.Id = 22
        Me.barNoquahan.Name = "barNoquahan"
        '
        'barPhieutangpham
        '
        Me.barPhieutangpham.Caption = "Tặng phẩm"
        Me.barPhieutangpham.Glyph = CType(resources.GetObject("barPhieutangpham.Glyph"), System.Drawing.Image)
        Me.barPhieutangpham.Id = 24
        Me.barPhieutangpham.Name = "barPhieutangpham"
        '
        'barTienhoi
        '
        Me.barTienhoi.ActAsDropDown = True
        Me.barTienhoi.AllowRightClickInMenu = False
        Me.barTienhoi.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barTienhoi.Caption = "Tiền hỏi"
        Me.barTienhoi.DropDownControl = Me.popTienhoi
        Me.barTienhoi.Glyph = CType(resources.GetObject("barTienhoi.Glyph"), System.Drawing.Image)
        Me.barTienhoi.Id = 3
        Me.barTienhoi.Name = "barTienhoi"
        '
        'popTienhoi
        '
        Me.popTienhoi.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barPhieuhoi), New DevExpress.XtraBars.LinkPersistInfo(Me.barDonglai)})
        Me.popTienhoi.Manager = Me.BarManager1
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popTienhoi.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.popTienhoi.Name = "popTienhoi"
        '
        'barPhieuhoi
        '
        Me.barPhieuhoi.Caption = "Lập phiếu"
        Me.barPhieuhoi.Glyph = CType(resources.GetObject("barPhieuhoi.Glyph"), System.Drawing.Image)
        Me.barPhieuhoi.Id = 12
        Me.barPhieuhoi.Name = "barPhieuhoi"
        '
        'barDonglai
        '
        Me.barDonglai.Caption = "Đóng lãi trả gốc"
        Me.barDonglai.Glyph = CType(resources.GetObject("barDonglai.Glyph"), System.Drawing.Image)
        Me.barDonglai.Id = 13
        Me.barDonglai.Name = "barDonglai"
        '
        'barThongke
        '
        Me.barThongke.ActAsDropDown = True
        Me.barThongke.AllowRightClickInMenu = False
        Me.barThongke.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barThongke.Caption = "Thống kê"
        Me.barThongke.DropDownControl = Me.popThongke
        Me.barThongke.Glyph = CType(resources.GetObject("barThongke.Glyph"), System.Drawing.Image)
        Me.barThongke.Id = 4
        Me.barThongke.Name = "barThongke"
        '
        'popThongke
        '
        Me.popThongke.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barTKBanhang), New DevExpress.XtraBars.LinkPersistInfo(Me.barTKCongno)})
        Me.popThongke.Manager = Me.BarManager1
        Me.popThongke.MenuAppearance.AppearanceMenu.Disabled.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popThongke.MenuAppearance.AppearanceMenu.Disabled.Options.UseFont = True
        Me.popThongke.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popThongke.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.popThongke.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.popThongke.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.popThongke.Name = "popThongke"
        '
        'barTKBanhang
        '
        Me.barTKBanhang.Caption = "Bán hàng"
        Me.barTKBanhang.Glyph = CType(resources.GetObject("barTKBanhang.Glyph"), System.Drawing.Image)
        Me.barTKBanhang.Id = 15
        Me.barTKBanhang.Name = "barTKBanhang"
        '
        'barTKCongno
        '
        Me.barTKCongno.Caption = "Công nợ"
        Me.barTKCongno.Glyph = CType(resources.GetObject("barTKCongno.Glyph"), System.Drawing.Image)
        Me.barTKCongno.Id = 16
        Me.barTKCongno.Name = "barTKCongno"
        '
        'barThoat
        '
        Me.barThoat.AllowRightClickInMenu = False
        Me.barThoat.Caption = "Thoát"
        Me.barThoat.Glyph = CType(resources.GetObject("barThoat.Glyph"), System.Drawing.Image)
        Me.barThoat.Id = 5
        Me.barThoat.Name = "barThoat"
        '
        'barLogo
        '
        Me.barLogo.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.barLogo.Caption = "Phần mềm Ví Dụ"
        Me.barLogo.Glyph = CType(resources.GetObject("barLogo.Glyph"), System.Drawing.Image)
        Me.barLogo.Id = 6
        Me.barLogo.Name = "barLogo"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barTenDonvi), New DevExpress.XtraBars.LinkPersistInfo(Me.barLoaibq, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barHandung, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.MinHeight = 30
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'barTenDonvi
        '
        Me.barTenDonvi.Caption = "Đơn vị:"
        Me.barTenDonvi.Id = 17
        Me.barTenDonvi.Name = "barTenDonvi"
        '
        'barLoaibq
        '
        Me.barLoaibq.Caption = "Loại bản quyền"
        Me.barLoaibq.Id = 18
        Me.barLoaibq.Name = "barLoaibq"
        '
        'barHandung
        '
        Me.barHandung.Caption = "Hạn dùng"
        Me.barHandung.Id = 19
        Me.barHandung.Name = "barHandung"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1377, 50)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 752)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1377, 30)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 50)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 702)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1377, 50)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 702)
        '
        'barTattoan
        '
        Me.barTattoan.Caption = "Tất toán"
        Me.barTattoan.Glyph = CType(resources.GetObject("barTattoan.Glyph"), System.Drawing.Image)
        Me.barTattoan.Id = 14
        Me.barTattoan.Name = "barTattoan"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1377, 782)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmMain"
        Me.Text = "Zalvavia"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popHethong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popDanhmuc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popBanhang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popTienhoi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popThongke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barHethong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDanhmuc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barBanhang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTienhoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barThongke As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barThoat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barLogo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popHethong As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barThamso As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barKhachhang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barMathang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popDanhmuc As DevExpress.XtraBars.PopupMenu
    Friend WithEvents popBanhang As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barLapphieu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barThuno As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popTienhoi As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barPhieuhoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDonglai As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTattoan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popThongke As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barTKBanhang As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTKCongno As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTenDonvi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barLoaibq As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barHandung As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSaoluu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPhuchoi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barNoquahan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTangpham As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPhieutangpham As DevExpress.XtraBars.BarButtonItem

End Class
