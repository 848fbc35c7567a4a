Partial Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieuGiaodich))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.chkTatToan = New System.Windows.Forms.CheckBox()
        Me.chkNgayHT = New System.Windows.Forms.CheckBox()
        Me.dDenngay = New DevExpress.XtraEditors.DateEdit()
        Me.lblDenngay = New DevExpress.XtraEditors.LabelControl()
        Me.dTungay = New DevExpress.XtraEditors.DateEdit()
        Me.lblTungay = New DevExpress.XtraEditors.LabelControl()
        Me.lblKhachHangT = New DevExpress.XtraEditors.LabelControl()
        Me.txtMakhT = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKHT = New DevExpress.XtraEditors.TextEdit()
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.lblSophieu = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.dNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.lblNgaylap = New DevExpress.XtraEditors.LabelControl()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.dNgaytinh = New DevExpress.XtraEditors.DateEdit()
        Me.lblNogoc = New DevExpress.XtraEditors.LabelControl()
        Me.lblNolai = New DevExpress.XtraEditors.LabelControl()
        Me.lblNgaytinh = New DevExpress.XtraEditors.LabelControl()
        Me.txtNoGoc = New DevExpress.XtraEditors.TextEdit()
        Me.txtNolai = New DevExpress.XtraEditors.TextEdit()
        Me.txtTralai = New DevExpress.XtraEditors.TextEdit()
        Me.txtLaisuat = New DevExpress.XtraEditors.TextEdit()
        Me.lblLaisuat = New DevExpress.XtraEditors.LabelControl()
        Me.lblTralai = New DevExpress.XtraEditors.LabelControl()
        Me.txtTragoc = New DevExpress.XtraEditors.TextEdit()
        Me.lblTragoc = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSophieuhoi = New DevExpress.XtraEditors.TextEdit()
        Me.lblSophieuhoi = New DevExpress.XtraEditors.LabelControl()
        Me.dNgaytinhlaiLansau = New DevExpress.XtraEditors.DateEdit()
        Me.dNgaylaphoi = New DevExpress.XtraEditors.DateEdit()
        Me.lblNgaytinhlaiLansau = New DevExpress.XtraEditors.LabelControl()
        Me.lblNgaylaphoi = New DevExpress.XtraEditors.LabelControl()
        Me.txtNolaihoi = New DevExpress.XtraEditors.TextEdit()
        Me.lblNolaihoi = New DevExpress.XtraEditors.LabelControl()
        Me.txtNogocHoi = New DevExpress.XtraEditors.TextEdit()
        Me.lblNogocHoi = New DevExpress.XtraEditors.LabelControl()
        Me.lblKhachhang = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaytinh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaytinh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoGoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNolai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTralai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLaisuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTragoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtSophieuhoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaytinhlaiLansau.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaytinhlaiLansau.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylaphoi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylaphoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNolaihoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNogocHoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.gv1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelControl2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.gv2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1463, 732)
        Me.SplitContainer1.SplitterDistance = 692
        Me.SplitContainer1.TabIndex = 0
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 110)
        Me.gv1.LookAndFeel.SkinName = "VS2010"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(692, 622)
        Me.gv1.TabIndex = 25
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridView1.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView1.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridView1.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView1.ColumnPanelRowHeight = 40
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.HorzScrollStep = 1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmdXem)
        Me.PanelControl2.Controls.Add(Me.chkTatToan)
        Me.PanelControl2.Controls.Add(Me.chkNgayHT)
        Me.PanelControl2.Controls.Add(Me.dDenngay)
        Me.PanelControl2.Controls.Add(Me.lblDenngay)
        Me.PanelControl2.Controls.Add(Me.dTungay)
        Me.PanelControl2.Controls.Add(Me.lblTungay)
        Me.PanelControl2.Controls.Add(Me.lblKhachHangT)
        Me.PanelControl2.Controls.Add(Me.txtMakhT)
        Me.PanelControl2.Controls.Add(Me.txtTenKHT)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(692, 110)
        Me.PanelControl2.TabIndex = 2
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(573, 19)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(114, 31)
        Me.cmdXem.TabIndex = 31
        Me.cmdXem.Text = "Chấp nhận"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'chkTatToan
        '
        Me.chkTatToan.AutoSize = True
        Me.chkTatToan.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTatToan.Location = New System.Drawing.Point(573, 65)
        Me.chkTatToan.Name = "chkTatToan"
        Me.chkTatToan.Size = New System.Drawing.Size(97, 21)
        Me.chkTatToan.TabIndex = 28
        Me.chkTatToan.Text = "Đã tất toán"
        Me.chkTatToan.UseVisualStyleBackColor = True
        '
        'chkNgayHT
        '
        Me.chkNgayHT.AutoSize = True
        Me.chkNgayHT.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNgayHT.Location = New System.Drawing.Point(438, 22)
        Me.chkNgayHT.Name = "chkNgayHT"
        Me.chkNgayHT.Size = New System.Drawing.Size(106, 21)
        Me.chkNgayHT.TabIndex = 28
        Me.chkNgayHT.Text = "Ngày hiện tại"
        Me.chkNgayHT.UseVisualStyleBackColor = True
        '
        'dDenngay
        '
        Me.dDenngay.EditValue = Nothing
        Me.dDenngay.Location = New System.Drawing.Point(297, 20)
        Me.dDenngay.Name = "dDenngay"
        Me.dDenngay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dDenngay.Properties.Appearance.Options.UseFont = True
        Me.dDenngay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dDenngay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenngay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenngay.Size = New System.Drawing.Size(135, 24)
        Me.dDenngay.TabIndex = 27
        '
        'lblDenngay
        '
        Me.lblDenngay.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenngay.Location = New System.Drawing.Point(210, 24)
        Me.lblDenngay.Name = "lblDenngay"
        Me.lblDenngay.Size = New System.Drawing.Size(65, 17)
        Me.lblDenngay.TabIndex = 0
        Me.lblDenngay.Text = "Đến ngày:"
        '
        'dTungay
        '
        Me.dTungay.EditValue = Nothing
        Me.dTungay.Location = New System.Drawing.Point(78, 20)
        Me.dTungay.Name = "dTungay"
        Me.dTungay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dTungay.Properties.Appearance.Options.UseFont = True
        Me.dTungay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dTungay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTungay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTungay.Size = New System.Drawing.Size(126, 24)
        Me.dTungay.TabIndex = 26
        '
        'lblTungay
        '
        Me.lblTungay.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTungay.Location = New System.Drawing.Point(5, 24)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(57, 17)
        Me.lblTungay.TabIndex = 0
        Me.lblTungay.Text = "Từ ngày:"
        '
        'lblKhachHangT
        '
        Me.lblKhachHangT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachHangT.Location = New System.Drawing.Point(5, 67)
        Me.lblKhachHangT.Name = "lblKhachHangT"
        Me.lblKhachHangT.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachHangT.TabIndex = 0
        Me.lblKhachHangT.Text = "Khách hàng:"
        '
        'txtMakhT
        '
        Me.txtMakhT.Location = New System.Drawing.Point(117, 63)
        Me.txtMakhT.Name = "txtMakhT"
        Me.txtMakhT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMakhT.Properties.Appearance.Options.UseFont = True
        Me.txtMakhT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMakhT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMakhT.Size = New System.Drawing.Size(84, 24)
        Me.txtMakhT.TabIndex = 4
        '
        'txtTenKHT
        '
        Me.txtTenKHT.Enabled = False
        Me.txtTenKHT.Location = New System.Drawing.Point(202, 63)
        Me.txtTenKHT.Name = "txtTenKHT"
        Me.txtTenKHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKHT.Properties.Appearance.Options.UseFont = True
        Me.txtTenKHT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKHT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKHT.Size = New System.Drawing.Size(365, 24)
        Me.txtTenKHT.TabIndex = 5
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 304)
        Me.gv2.LookAndFeel.SkinName = "VS2010"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(767, 428)
        Me.gv2.TabIndex = 24
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView2.Appearance.HorzLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridView2.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridView2.Appearance.VertLine.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridView2.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridView2.ColumnPanelRowHeight = 40
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.IndicatorWidth = 40
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.RowAutoHeight = True
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdThoat)
        Me.GroupBox2.Controls.Add(Me.txtSophieu)
        Me.GroupBox2.Controls.Add(Me.cmdIn)
        Me.GroupBox2.Controls.Add(Me.lblSophieu)
        Me.GroupBox2.Controls.Add(Me.cmdSua)
        Me.GroupBox2.Controls.Add(Me.cmdXoa)
        Me.GroupBox2.Controls.Add(Me.cmdBoqua)
        Me.GroupBox2.Controls.Add(Me.dNgayLap)
        Me.GroupBox2.Controls.Add(Me.cmdLuu)
        Me.GroupBox2.Controls.Add(Me.lblNgaylap)
        Me.GroupBox2.Controls.Add(Me.cmdMoi)
        Me.GroupBox2.Controls.Add(Me.dNgaytinh)
        Me.GroupBox2.Controls.Add(Me.lblNogoc)
        Me.GroupBox2.Controls.Add(Me.lblNolai)
        Me.GroupBox2.Controls.Add(Me.lblNgaytinh)
        Me.GroupBox2.Controls.Add(Me.txtNoGoc)
        Me.GroupBox2.Controls.Add(Me.txtNolai)
        Me.GroupBox2.Controls.Add(Me.txtTralai)
        Me.GroupBox2.Controls.Add(Me.txtLaisuat)
        Me.GroupBox2.Controls.Add(Me.lblLaisuat)
        Me.GroupBox2.Controls.Add(Me.lblTralai)
        Me.GroupBox2.Controls.Add(Me.txtTragoc)
        Me.GroupBox2.Controls.Add(Me.lblTragoc)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(767, 170)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Đóng lãi"
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(453, 133)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(79, 31)
        Me.cmdThoat.TabIndex = 25
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'txtSophieu
        '
        Me.txtSophieu.Enabled = False
        Me.txtSophieu.Location = New System.Drawing.Point(103, 27)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSophieu.Properties.Appearance.Options.UseFont = True
        Me.txtSophieu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSophieu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSophieu.Size = New System.Drawing.Size(99, 24)
        Me.txtSophieu.TabIndex = 3
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(401, 133)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(51, 31)
        Me.cmdIn.TabIndex = 24
        Me.cmdIn.Text = "In"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'lblSophieu
        '
        Me.lblSophieu.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSophieu.Location = New System.Drawing.Point(9, 31)
        Me.lblSophieu.Name = "lblSophieu"
        Me.lblSophieu.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieu.TabIndex = 0
        Me.lblSophieu.Text = "Số phiếu:"
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(336, 133)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(64, 31)
        Me.cmdSua.TabIndex = 23
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXoa.Image = CType(resources.GetObject("cmdXoa.Image"), System.Drawing.Image)
        Me.cmdXoa.Location = New System.Drawing.Point(270, 133)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(64, 31)
        Me.cmdXoa.TabIndex = 22
        Me.cmdXoa.Text = "Xoá"
        Me.cmdXoa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoqua
        '
        Me.cmdBoqua.AutoSize = True
        Me.cmdBoqua.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBoqua.Image = CType(resources.GetObject("cmdBoqua.Image"), System.Drawing.Image)
        Me.cmdBoqua.Location = New System.Drawing.Point(181, 133)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(87, 31)
        Me.cmdBoqua.TabIndex = 21
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'dNgayLap
        '
        Me.dNgayLap.EditValue = Nothing
        Me.dNgayLap.Enabled = False
        Me.dNgayLap.Location = New System.Drawing.Point(581, 27)
        Me.dNgayLap.Name = "dNgayLap"
        Me.dNgayLap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgayLap.Properties.Appearance.Options.UseFont = True
        Me.dNgayLap.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgayLap.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgayLap.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.dNgayLap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgayLap.Size = New System.Drawing.Size(174, 24)
        Me.dNgayLap.TabIndex = 4
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(117, 133)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(63, 31)
        Me.cmdLuu.TabIndex = 20
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylap.Location = New System.Drawing.Point(487, 31)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Size = New System.Drawing.Size(58, 17)
        Me.lblNgaylap.TabIndex = 0
        Me.lblNgaylap.Text = "Ngày lập:"
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.Location = New System.Drawing.Point(7, 133)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(108, 31)
        Me.cmdMoi.TabIndex = 0
        Me.cmdMoi.Text = "Phiếu mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'dNgaytinh
        '
        Me.dNgaytinh.EditValue = Nothing
        Me.dNgaytinh.Enabled = False
        Me.dNgaytinh.Location = New System.Drawing.Point(324, 27)
        Me.dNgaytinh.Name = "dNgaytinh"
        Me.dNgaytinh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgaytinh.Properties.Appearance.Options.UseFont = True
        Me.dNgaytinh.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaytinh.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaytinh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaytinh.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaytinh.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgaytinh.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaytinh.Size = New System.Drawing.Size(139, 24)
        Me.dNgaytinh.TabIndex = 4
        '
        'lblNogoc
        '
        Me.lblNogoc.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNogoc.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNogoc.Location = New System.Drawing.Point(9, 64)
        Me.lblNogoc.Name = "lblNogoc"
        Me.lblNogoc.Size = New System.Drawing.Size(49, 17)
        Me.lblNogoc.TabIndex = 0
        Me.lblNogoc.Text = "Nợ gốc:"
        '
        'lblNolai
        '
        Me.lblNolai.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNolai.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNolai.Location = New System.Drawing.Point(270, 94)
        Me.lblNolai.Name = "lblNolai"
        Me.lblNolai.Size = New System.Drawing.Size(37, 17)
        Me.lblNolai.TabIndex = 0
        Me.lblNolai.Text = "Nợ lãi:"
        '
        'lblNgaytinh
        '
        Me.lblNgaytinh.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaytinh.Location = New System.Drawing.Point(211, 31)
        Me.lblNgaytinh.Name = "lblNgaytinh"
        Me.lblNgaytinh.Size = New System.Drawing.Size(79, 17)
        Me.lblNgaytinh.TabIndex = 0
        Me.lblNgaytinh.Text = "Ngày tính lãi:"
        '
        'txtNoGoc
        '
        Me.txtNoGoc.Enabled = False
        Me.txtNoGoc.Location = New System.Drawing.Point(103, 60)
        Me.txtNoGoc.Name = "txtNoGoc"
        Me.txtNoGoc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoGoc.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtNoGoc.Properties.Appearance.Options.UseFont = True
        Me.txtNoGoc.Properties.Appearance.Options.UseForeColor = True
        Me.txtNoGoc.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtNoGoc.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtNoGoc.Properties.Mask.EditMask = "n0"
        Me.txtNoGoc.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNoGoc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNoGoc.Size = New System.Drawing.Size(152, 24)
        Me.txtNoGoc.TabIndex = 10
        '
        'txtNolai
        '
        Me.txtNolai.Enabled = False
        Me.txtNolai.Location = New System.Drawing.Point(371, 90)
        Me.txtNolai.Name = "txtNolai"
        Me.txtNolai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNolai.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtNolai.Properties.Appearance.Options.UseFont = True
        Me.txtNolai.Properties.Appearance.Options.UseForeColor = True
        Me.txtNolai.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtNolai.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtNolai.Properties.Mask.EditMask = "n0"
        Me.txtNolai.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNolai.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNolai.Size = New System.Drawing.Size(136, 24)
        Me.txtNolai.TabIndex = 10
        '
        'txtTralai
        '
        Me.txtTralai.Enabled = False
        Me.txtTralai.Location = New System.Drawing.Point(103, 90)
        Me.txtTralai.Name = "txtTralai"
        Me.txtTralai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTralai.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTralai.Properties.Appearance.Options.UseFont = True
        Me.txtTralai.Properties.Appearance.Options.UseForeColor = True
        Me.txtTralai.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTralai.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTralai.Properties.Mask.EditMask = "n0"
        Me.txtTralai.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTralai.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTralai.Size = New System.Drawing.Size(152, 24)
        Me.txtTralai.TabIndex = 10
        '
        'txtLaisuat
        '
        Me.txtLaisuat.Location = New System.Drawing.Point(371, 60)
        Me.txtLaisuat.Name = "txtLaisuat"
        Me.txtLaisuat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaisuat.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtLaisuat.Properties.Appearance.Options.UseFont = True
        Me.txtLaisuat.Properties.Appearance.Options.UseForeColor = True
        Me.txtLaisuat.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtLaisuat.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtLaisuat.Properties.Mask.EditMask = "n0"
        Me.txtLaisuat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLaisuat.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtLaisuat.Size = New System.Drawing.Size(92, 24)
        Me.txtLaisuat.TabIndex = 9
        '
        'lblLaisuat
        '
        Me.lblLaisuat.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaisuat.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblLaisuat.Location = New System.Drawing.Point(270, 64)
        Me.lblLaisuat.Name = "lblLaisuat"
        Me.lblLaisuat.Size = New System.Drawing.Size(79, 17)
        Me.lblLaisuat.TabIndex = 0
        Me.lblLaisuat.Text = "Lãi suất (%):"
        '
        'lblTralai
        '
        Me.lblTralai.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTralai.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTralai.Location = New System.Drawing.Point(9, 94)
        Me.lblTralai.Name = "lblTralai"
        Me.lblTralai.Size = New System.Drawing.Size(40, 17)
        Me.lblTralai.TabIndex = 0
        Me.lblTralai.Text = "Trả lãi:"
        '
        'txtTragoc
        '
        Me.txtTragoc.Enabled = False
        Me.txtTragoc.Location = New System.Drawing.Point(581, 60)
        Me.txtTragoc.Name = "txtTragoc"
        Me.txtTragoc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTragoc.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtTragoc.Properties.Appearance.Options.UseFont = True
        Me.txtTragoc.Properties.Appearance.Options.UseForeColor = True
        Me.txtTragoc.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTragoc.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTragoc.Properties.Mask.EditMask = "n0"
        Me.txtTragoc.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTragoc.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTragoc.Size = New System.Drawing.Size(174, 24)
        Me.txtTragoc.TabIndex = 10
        '
        'lblTragoc
        '
        Me.lblTragoc.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTragoc.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblTragoc.Location = New System.Drawing.Point(487, 64)
        Me.lblTragoc.Name = "lblTragoc"
        Me.lblTragoc.Size = New System.Drawing.Size(52, 17)
        Me.lblTragoc.TabIndex = 0
        Me.lblTragoc.Text = "Trả gốc:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSophieuhoi)
        Me.GroupBox1.Controls.Add(Me.lblSophieuhoi)
        Me.GroupBox1.Controls.Add(Me.dNgaytinhlaiLansau)
        Me.GroupBox1.Controls.Add(Me.dNgaylaphoi)
        Me.GroupBox1.Controls.Add(Me.lblNgaytinhlaiLansau)
        Me.GroupBox1.Controls.Add(Me.lblNgaylaphoi)
        Me.GroupBox1.Controls.Add(Me.txtNolaihoi)
        Me.GroupBox1.Controls.Add(Me.lblNolaihoi)
        Me.GroupBox1.Controls.Add(Me.txtNogocHoi)
        Me.GroupBox1.Controls.Add(Me.lblNogocHoi)
        Me.GroupBox1.Controls.Add(Me.lblKhachhang)
        Me.GroupBox1.Controls.Add(Me.txtMaKH)
        Me.GroupBox1.Controls.Add(Me.txtTenKH)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(767, 134)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phiếu hỏi"
        '
        'txtSophieuhoi
        '
        Me.txtSophieuhoi.Enabled = False
        Me.txtSophieuhoi.Location = New System.Drawing.Point(103, 27)
        Me.txtSophieuhoi.Name = "txtSophieuhoi"
        Me.txtSophieuhoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSophieuhoi.Properties.Appearance.Options.UseFont = True
        Me.txtSophieuhoi.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSophieuhoi.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSophieuhoi.Size = New System.Drawing.Size(99, 24)
        Me.txtSophieuhoi.TabIndex = 3
        '
        'lblSophieuhoi
        '
        Me.lblSophieuhoi.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSophieuhoi.Location = New System.Drawing.Point(9, 31)
        Me.lblSophieuhoi.Name = "lblSophieuhoi"
        Me.lblSophieuhoi.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieuhoi.TabIndex = 0
        Me.lblSophieuhoi.Text = "Số phiếu:"
        '
        'dNgaytinhlaiLansau
        '
        Me.dNgaytinhlaiLansau.EditValue = Nothing
        Me.dNgaytinhlaiLansau.Enabled = False
        Me.dNgaytinhlaiLansau.Location = New System.Drawing.Point(626, 27)
        Me.dNgaytinhlaiLansau.Name = "dNgaytinhlaiLansau"
        Me.dNgaytinhlaiLansau.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgaytinhlaiLansau.Properties.Appearance.Options.UseFont = True
        Me.dNgaytinhlaiLansau.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaytinhlaiLansau.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaytinhlaiLansau.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaytinhlaiLansau.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaytinhlaiLansau.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgaytinhlaiLansau.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaytinhlaiLansau.Size = New System.Drawing.Size(135, 24)
        Me.dNgaytinhlaiLansau.TabIndex = 4
        '
        'dNgaylaphoi
        '
        Me.dNgaylaphoi.EditValue = Nothing
        Me.dNgaylaphoi.Enabled = False
        Me.dNgaylaphoi.Location = New System.Drawing.Point(280, 27)
        Me.dNgaylaphoi.Name = "dNgaylaphoi"
        Me.dNgaylaphoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgaylaphoi.Properties.Appearance.Options.UseFont = True
        Me.dNgaylaphoi.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaylaphoi.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaylaphoi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylaphoi.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylaphoi.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.dNgaylaphoi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaylaphoi.Size = New System.Drawing.Size(172, 24)
        Me.dNgaylaphoi.TabIndex = 4
        '
        'lblNgaytinhlaiLansau
        '
        Me.lblNgaytinhlaiLansau.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaytinhlaiLansau.Location = New System.Drawing.Point(462, 31)
        Me.lblNgaytinhlaiLansau.Name = "lblNgaytinhlaiLansau"
        Me.lblNgaytinhlaiLansau.Size = New System.Drawing.Size(125, 17)
        Me.lblNgaytinhlaiLansau.TabIndex = 0
        Me.lblNgaytinhlaiLansau.Text = "Ngày tính lãi lần sau:"
        '
        'lblNgaylaphoi
        '
        Me.lblNgaylaphoi.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylaphoi.Location = New System.Drawing.Point(208, 31)
        Me.lblNgaylaphoi.Name = "lblNgaylaphoi"
        Me.lblNgaylaphoi.Size = New System.Drawing.Size(58, 17)
        Me.lblNgaylaphoi.TabIndex = 0
        Me.lblNgaylaphoi.Text = "Ngày lập:"
        '
        'txtNolaihoi
        '
        Me.txtNolaihoi.Enabled = False
        Me.txtNolaihoi.Location = New System.Drawing.Point(403, 97)
        Me.txtNolaihoi.Name = "txtNolaihoi"
        Me.txtNolaihoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNolaihoi.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtNolaihoi.Properties.Appearance.Options.UseFont = True
        Me.txtNolaihoi.Properties.Appearance.Options.UseForeColor = True
        Me.txtNolaihoi.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtNolaihoi.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtNolaihoi.Properties.Mask.EditMask = "n0"
        Me.txtNolaihoi.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNolaihoi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNolaihoi.Size = New System.Drawing.Size(179, 24)
        Me.txtNolaihoi.TabIndex = 8
        '
        'lblNolaihoi
        '
        Me.lblNolaihoi.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNolaihoi.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNolaihoi.Location = New System.Drawing.Point(321, 101)
        Me.lblNolaihoi.Name = "lblNolaihoi"
        Me.lblNolaihoi.Size = New System.Drawing.Size(68, 17)
        Me.lblNolaihoi.TabIndex = 0
        Me.lblNolaihoi.Text = "Lãi còn nợ:"
        '
        'txtNogocHoi
        '
        Me.txtNogocHoi.Enabled = False
        Me.txtNogocHoi.Location = New System.Drawing.Point(103, 97)
        Me.txtNogocHoi.Name = "txtNogocHoi"
        Me.txtNogocHoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNogocHoi.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtNogocHoi.Properties.Appearance.Options.UseFont = True
        Me.txtNogocHoi.Properties.Appearance.Options.UseForeColor = True
        Me.txtNogocHoi.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtNogocHoi.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtNogocHoi.Properties.Mask.EditMask = "n0"
        Me.txtNogocHoi.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNogocHoi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNogocHoi.Size = New System.Drawing.Size(193, 24)
        Me.txtNogocHoi.TabIndex = 8
        '
        'lblNogocHoi
        '
        Me.lblNogocHoi.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNogocHoi.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNogocHoi.Location = New System.Drawing.Point(9, 98)
        Me.lblNogocHoi.Name = "lblNogocHoi"
        Me.lblNogocHoi.Size = New System.Drawing.Size(76, 17)
        Me.lblNogocHoi.TabIndex = 0
        Me.lblNogocHoi.Text = "Gốc còn nợ:"
        '
        'lblKhachhang
        '
        Me.lblKhachhang.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachhang.Location = New System.Drawing.Point(9, 68)
        Me.lblKhachhang.Name = "lblKhachhang"
        Me.lblKhachhang.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachhang.TabIndex = 0
        Me.lblKhachhang.Text = "Khách hàng:"
        '
        'txtMaKH
        '
        Me.txtMaKH.Enabled = False
        Me.txtMaKH.Location = New System.Drawing.Point(103, 64)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaKH.Size = New System.Drawing.Size(99, 24)
        Me.txtMaKH.TabIndex = 6
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(202, 64)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKH.Size = New System.Drawing.Size(559, 24)
        Me.txtTenKH.TabIndex = 7
        '
        'frmPhieuGiaodich
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1463, 732)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhieuGiaodich"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu đóng lãi, trả gốc"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaytinh.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaytinh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoGoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNolai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTralai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLaisuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTragoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtSophieuhoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaytinhlaiLansau.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaytinhlaiLansau.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylaphoi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylaphoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNolaihoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNogocHoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
