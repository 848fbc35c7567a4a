Partial Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieubanhang))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdInDS = New System.Windows.Forms.Button()
        Me.cmdXem = New System.Windows.Forms.Button()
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoTrahang = New System.Windows.Forms.RadioButton()
        Me.rdoBanhang = New System.Windows.Forms.RadioButton()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.lblHTTT = New DevExpress.XtraEditors.LabelControl()
        Me.lblNgaylap = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtConno = New DevExpress.XtraEditors.TextEdit()
        Me.txtDatra = New DevExpress.XtraEditors.TextEdit()
        Me.txtNocu = New DevExpress.XtraEditors.TextEdit()
        Me.lblConno = New DevExpress.XtraEditors.LabelControl()
        Me.lblDatra = New DevExpress.XtraEditors.LabelControl()
        Me.lblNocu = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.lblKhachhang = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenMH = New DevExpress.XtraEditors.TextEdit()
        Me.lblTenMH = New DevExpress.XtraEditors.LabelControl()
        Me.txtThanhtien = New DevExpress.XtraEditors.TextEdit()
        Me.lblThanhtien = New DevExpress.XtraEditors.LabelControl()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.lblSoLuong = New DevExpress.XtraEditors.LabelControl()
        Me.txtDongia = New DevExpress.XtraEditors.TextEdit()
        Me.lblDongia = New DevExpress.XtraEditors.LabelControl()
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit()
        Me.lblDVT = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaMH = New DevExpress.XtraEditors.TextEdit()
        Me.lblMaMH = New DevExpress.XtraEditors.LabelControl()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.lblSophieu = New DevExpress.XtraEditors.LabelControl()
        Me.dNgaylap = New DevExpress.XtraEditors.DateEdit()
        Me.cobHTTT = New DevExpress.XtraEditors.ComboBoxEdit()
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
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNocu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThanhtien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDongia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1334, 725)
        Me.SplitContainer1.SplitterDistance = 441
        Me.SplitContainer1.TabIndex = 0
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 139)
        Me.gv1.LookAndFeel.SkinName = "VS2010"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(441, 586)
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
        Me.PanelControl2.Controls.Add(Me.cmdInDS)
        Me.PanelControl2.Controls.Add(Me.cmdXem)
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
        Me.PanelControl2.Size = New System.Drawing.Size(441, 139)
        Me.PanelControl2.TabIndex = 2
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(297, 61)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(136, 31)
        Me.cmdInDS.TabIndex = 31
        Me.cmdInDS.Text = "In danh sách"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(161, 61)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(114, 31)
        Me.cmdXem.TabIndex = 31
        Me.cmdXem.Text = "Chấp nhận"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'chkNgayHT
        '
        Me.chkNgayHT.AutoSize = True
        Me.chkNgayHT.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNgayHT.Location = New System.Drawing.Point(12, 64)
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
        Me.lblDenngay.Location = New System.Drawing.Point(210, 23)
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
        Me.lblTungay.Location = New System.Drawing.Point(5, 23)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(57, 17)
        Me.lblTungay.TabIndex = 0
        Me.lblTungay.Text = "Từ ngày:"
        '
        'lblKhachHangT
        '
        Me.lblKhachHangT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachHangT.Location = New System.Drawing.Point(12, 102)
        Me.lblKhachHangT.Name = "lblKhachHangT"
        Me.lblKhachHangT.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachHangT.TabIndex = 0
        Me.lblKhachHangT.Text = "Khách hàng:"
        '
        'txtMakhT
        '
        Me.txtMakhT.Location = New System.Drawing.Point(118, 98)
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
        Me.txtTenKHT.Location = New System.Drawing.Point(203, 98)
        Me.txtTenKHT.Name = "txtTenKHT"
        Me.txtTenKHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKHT.Properties.Appearance.Options.UseFont = True
        Me.txtTenKHT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKHT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKHT.Size = New System.Drawing.Size(230, 24)
        Me.txtTenKHT.TabIndex = 5
        '
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv2.Location = New System.Drawing.Point(0, 259)
        Me.gv2.LookAndFeel.SkinName = "VS2010"
        Me.gv2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(889, 466)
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.rdoTrahang)
        Me.PanelControl1.Controls.Add(Me.rdoBanhang)
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdUpdate)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.cmdIn)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdBoqua)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Controls.Add(Me.lblHTTT)
        Me.PanelControl1.Controls.Add(Me.lblNgaylap)
        Me.PanelControl1.Controls.Add(Me.txtTenKH)
        Me.PanelControl1.Controls.Add(Me.txtConno)
        Me.PanelControl1.Controls.Add(Me.txtDatra)
        Me.PanelControl1.Controls.Add(Me.txtNocu)
        Me.PanelControl1.Controls.Add(Me.lblConno)
        Me.PanelControl1.Controls.Add(Me.lblDatra)
        Me.PanelControl1.Controls.Add(Me.lblNocu)
        Me.PanelControl1.Controls.Add(Me.txtMaKH)
        Me.PanelControl1.Controls.Add(Me.lblKhachhang)
        Me.PanelControl1.Controls.Add(Me.txtTenMH)
        Me.PanelControl1.Controls.Add(Me.lblTenMH)
        Me.PanelControl1.Controls.Add(Me.txtThanhtien)
        Me.PanelControl1.Controls.Add(Me.lblThanhtien)
        Me.PanelControl1.Controls.Add(Me.txtSL)
        Me.PanelControl1.Controls.Add(Me.lblSoLuong)
        Me.PanelControl1.Controls.Add(Me.txtDongia)
        Me.PanelControl1.Controls.Add(Me.lblDongia)
        Me.PanelControl1.Controls.Add(Me.txtDVT)
        Me.PanelControl1.Controls.Add(Me.lblDVT)
        Me.PanelControl1.Controls.Add(Me.txtMaMH)
        Me.PanelControl1.Controls.Add(Me.lblMaMH)
        Me.PanelControl1.Controls.Add(Me.txtSophieu)
        Me.PanelControl1.Controls.Add(Me.lblSophieu)
        Me.PanelControl1.Controls.Add(Me.dNgaylap)
        Me.PanelControl1.Controls.Add(Me.cobHTTT)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(889, 259)
        Me.PanelControl1.TabIndex = 0
        '
        'rdoTrahang
        '
        Me.rdoTrahang.AutoSize = True
        Me.rdoTrahang.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rdoTrahang.Location = New System.Drawing.Point(141, 12)
        Me.rdoTrahang.Name = "rdoTrahang"
        Me.rdoTrahang.Size = New System.Drawing.Size(81, 21)
        Me.rdoTrahang.TabIndex = 2
        Me.rdoTrahang.Text = "Trả hàng"
        Me.rdoTrahang.UseVisualStyleBackColor = True
        '
        'rdoBanhang
        '
        Me.rdoBanhang.AutoSize = True
        Me.rdoBanhang.Checked = True
        Me.rdoBanhang.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rdoBanhang.Location = New System.Drawing.Point(15, 12)
        Me.rdoBanhang.Name = "rdoBanhang"
        Me.rdoBanhang.Size = New System.Drawing.Size(84, 21)
        Me.rdoBanhang.TabIndex = 1
        Me.rdoBanhang.TabStop = True
        Me.rdoBanhang.Text = "Bán hàng"
        Me.rdoBanhang.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(461, 160)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(79, 31)
        Me.cmdThoat.TabIndex = 25
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(750, 221)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(68, 31)
        Me.cmdDelete.TabIndex = 18
        Me.cmdDelete.Text = "Xóa"
        Me.cmdDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.AutoSize = True
        Me.cmdUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Location = New System.Drawing.Point(818, 221)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(51, 31)
        Me.cmdUpdate.TabIndex = 19
        Me.cmdUpdate.Text = "Sửa"
        Me.cmdUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.AutoSize = True
        Me.cmdAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(678, 221)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(72, 31)
        Me.cmdAdd.TabIndex = 17
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.AutoSize = True
        Me.cmdIn.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIn.Image = CType(resources.GetObject("cmdIn.Image"), System.Drawing.Image)
        Me.cmdIn.Location = New System.Drawing.Point(409, 160)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(51, 31)
        Me.cmdIn.TabIndex = 24
        Me.cmdIn.Text = "In"
        Me.cmdIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSua.Image = CType(resources.GetObject("cmdSua.Image"), System.Drawing.Image)
        Me.cmdSua.Location = New System.Drawing.Point(344, 160)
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
        Me.cmdXoa.Location = New System.Drawing.Point(278, 160)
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
        Me.cmdBoqua.Location = New System.Drawing.Point(189, 160)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(87, 31)
        Me.cmdBoqua.TabIndex = 21
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLuu.Image = CType(resources.GetObject("cmdLuu.Image"), System.Drawing.Image)
        Me.cmdLuu.Location = New System.Drawing.Point(125, 160)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(63, 31)
        Me.cmdLuu.TabIndex = 20
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoi.Image = CType(resources.GetObject("cmdMoi.Image"), System.Drawing.Image)
        Me.cmdMoi.Location = New System.Drawing.Point(15, 160)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(108, 31)
        Me.cmdMoi.TabIndex = 0
        Me.cmdMoi.Text = "Phiếu mới"
        Me.cmdMoi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'lblHTTT
        '
        Me.lblHTTT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHTTT.Location = New System.Drawing.Point(564, 54)
        Me.lblHTTT.Name = "lblHTTT"
        Me.lblHTTT.Size = New System.Drawing.Size(85, 17)
        Me.lblHTTT.TabIndex = 0
        Me.lblHTTT.Text = "Hình thức TT:"
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylap.Location = New System.Drawing.Point(254, 54)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Size = New System.Drawing.Size(58, 17)
        Me.lblNgaylap.TabIndex = 0
        Me.lblNgaylap.Text = "Ngày lập:"
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(245, 85)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKH.Size = New System.Drawing.Size(632, 24)
        Me.txtTenKH.TabIndex = 7
        '
        'txtConno
        '
        Me.txtConno.Enabled = False
        Me.txtConno.Location = New System.Drawing.Point(712, 119)
        Me.txtConno.Name = "txtConno"
        Me.txtConno.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConno.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtConno.Properties.Appearance.Options.UseFont = True
        Me.txtConno.Properties.Appearance.Options.UseForeColor = True
        Me.txtConno.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtConno.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtConno.Properties.Mask.EditMask = "n0"
        Me.txtConno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtConno.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtConno.Size = New System.Drawing.Size(165, 24)
        Me.txtConno.TabIndex = 10
        '
        'txtDatra
        '
        Me.txtDatra.Location = New System.Drawing.Point(423, 119)
        Me.txtDatra.Name = "txtDatra"
        Me.txtDatra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatra.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtDatra.Properties.Appearance.Options.UseFont = True
        Me.txtDatra.Properties.Appearance.Options.UseForeColor = True
        Me.txtDatra.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtDatra.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtDatra.Properties.Mask.EditMask = "n0"
        Me.txtDatra.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDatra.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDatra.Size = New System.Drawing.Size(158, 24)
        Me.txtDatra.TabIndex = 9
        '
        'txtNocu
        '
        Me.txtNocu.Enabled = False
        Me.txtNocu.Location = New System.Drawing.Point(123, 119)
        Me.txtNocu.Name = "txtNocu"
        Me.txtNocu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNocu.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtNocu.Properties.Appearance.Options.UseFont = True
        Me.txtNocu.Properties.Appearance.Options.UseForeColor = True
        Me.txtNocu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtNocu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtNocu.Properties.Mask.EditMask = "n0"
        Me.txtNocu.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNocu.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNocu.Size = New System.Drawing.Size(219, 24)
        Me.txtNocu.TabIndex = 8
        '
        'lblConno
        '
        Me.lblConno.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConno.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblConno.Location = New System.Drawing.Point(609, 123)
        Me.lblConno.Name = "lblConno"
        Me.lblConno.Size = New System.Drawing.Size(50, 17)
        Me.lblConno.TabIndex = 0
        Me.lblConno.Text = "Còn nợ:"
        '
        'lblDatra
        '
        Me.lblDatra.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatra.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblDatra.Location = New System.Drawing.Point(359, 123)
        Me.lblDatra.Name = "lblDatra"
        Me.lblDatra.Size = New System.Drawing.Size(43, 17)
        Me.lblDatra.TabIndex = 0
        Me.lblDatra.Text = "Đã trả:"
        '
        'lblNocu
        '
        Me.lblNocu.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNocu.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNocu.Location = New System.Drawing.Point(15, 123)
        Me.lblNocu.Name = "lblNocu"
        Me.lblNocu.Size = New System.Drawing.Size(41, 17)
        Me.lblNocu.TabIndex = 0
        Me.lblNocu.Text = "Nợ củ:"
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(123, 85)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaKH.Size = New System.Drawing.Size(122, 24)
        Me.txtMaKH.TabIndex = 6
        '
        'lblKhachhang
        '
        Me.lblKhachhang.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachhang.Location = New System.Drawing.Point(15, 89)
        Me.lblKhachhang.Name = "lblKhachhang"
        Me.lblKhachhang.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachhang.TabIndex = 0
        Me.lblKhachhang.Text = "Khách hàng:"
        '
        'txtTenMH
        '
        Me.txtTenMH.Enabled = False
        Me.txtTenMH.Location = New System.Drawing.Point(80, 224)
        Me.txtTenMH.Name = "txtTenMH"
        Me.txtTenMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenMH.Properties.Appearance.Options.UseFont = True
        Me.txtTenMH.Size = New System.Drawing.Size(180, 24)
        Me.txtTenMH.TabIndex = 12
        '
        'lblTenMH
        '
        Me.lblTenMH.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenMH.Location = New System.Drawing.Point(80, 198)
        Me.lblTenMH.Name = "lblTenMH"
        Me.lblTenMH.Size = New System.Drawing.Size(86, 17)
        Me.lblTenMH.TabIndex = 0
        Me.lblTenMH.Text = "Tên mặt hàng"
        '
        'txtThanhtien
        '
        Me.txtThanhtien.Enabled = False
        Me.txtThanhtien.Location = New System.Drawing.Point(527, 224)
        Me.txtThanhtien.Name = "txtThanhtien"
        Me.txtThanhtien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanhtien.Properties.Appearance.Options.UseFont = True
        Me.txtThanhtien.Properties.Mask.EditMask = "n0"
        Me.txtThanhtien.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtThanhtien.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtThanhtien.Size = New System.Drawing.Size(148, 24)
        Me.txtThanhtien.TabIndex = 16
        '
        'lblThanhtien
        '
        Me.lblThanhtien.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanhtien.Location = New System.Drawing.Point(527, 198)
        Me.lblThanhtien.Name = "lblThanhtien"
        Me.lblThanhtien.Size = New System.Drawing.Size(65, 17)
        Me.lblThanhtien.TabIndex = 0
        Me.lblThanhtien.Text = "Thành tiền"
        '
        'txtSL
        '
        Me.txtSL.Location = New System.Drawing.Point(449, 224)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSL.Properties.Appearance.Options.UseFont = True
        Me.txtSL.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSL.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Size = New System.Drawing.Size(77, 24)
        Me.txtSL.TabIndex = 15
        '
        'lblSoLuong
        '
        Me.lblSoLuong.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoLuong.Location = New System.Drawing.Point(449, 198)
        Me.lblSoLuong.Name = "lblSoLuong"
        Me.lblSoLuong.Size = New System.Drawing.Size(55, 17)
        Me.lblSoLuong.TabIndex = 0
        Me.lblSoLuong.Text = "Số lượng"
        '
        'txtDongia
        '
        Me.txtDongia.Location = New System.Drawing.Point(333, 224)
        Me.txtDongia.Name = "txtDongia"
        Me.txtDongia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDongia.Properties.Appearance.Options.UseFont = True
        Me.txtDongia.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtDongia.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtDongia.Properties.Mask.EditMask = "n0"
        Me.txtDongia.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDongia.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDongia.Size = New System.Drawing.Size(115, 24)
        Me.txtDongia.TabIndex = 14
        '
        'lblDongia
        '
        Me.lblDongia.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDongia.Location = New System.Drawing.Point(333, 198)
        Me.lblDongia.Name = "lblDongia"
        Me.lblDongia.Size = New System.Drawing.Size(47, 17)
        Me.lblDongia.TabIndex = 0
        Me.lblDongia.Text = "Đơn giá"
        '
        'txtDVT
        '
        Me.txtDVT.Enabled = False
        Me.txtDVT.Location = New System.Drawing.Point(261, 224)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDVT.Properties.Appearance.Options.UseFont = True
        Me.txtDVT.Size = New System.Drawing.Size(71, 24)
        Me.txtDVT.TabIndex = 13
        '
        'lblDVT
        '
        Me.lblDVT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDVT.Location = New System.Drawing.Point(261, 198)
        Me.lblDVT.Name = "lblDVT"
        Me.lblDVT.Size = New System.Drawing.Size(27, 17)
        Me.lblDVT.TabIndex = 0
        Me.lblDVT.Text = "ĐVT"
        '
        'txtMaMH
        '
        Me.txtMaMH.EditValue = ""
        Me.txtMaMH.Location = New System.Drawing.Point(15, 224)
        Me.txtMaMH.Name = "txtMaMH"
        Me.txtMaMH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaMH.Properties.Appearance.Options.UseFont = True
        Me.txtMaMH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaMH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaMH.Size = New System.Drawing.Size(64, 24)
        Me.txtMaMH.TabIndex = 11
        '
        'lblMaMH
        '
        Me.lblMaMH.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaMH.Location = New System.Drawing.Point(15, 198)
        Me.lblMaMH.Name = "lblMaMH"
        Me.lblMaMH.Size = New System.Drawing.Size(40, 17)
        Me.lblMaMH.TabIndex = 0
        Me.lblMaMH.Text = "Mã MH"
        '
        'txtSophieu
        '
        Me.txtSophieu.Location = New System.Drawing.Point(123, 50)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSophieu.Properties.Appearance.Options.UseFont = True
        Me.txtSophieu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSophieu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSophieu.Size = New System.Drawing.Size(122, 24)
        Me.txtSophieu.TabIndex = 3
        '
        'lblSophieu
        '
        Me.lblSophieu.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSophieu.Location = New System.Drawing.Point(15, 54)
        Me.lblSophieu.Name = "lblSophieu"
        Me.lblSophieu.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieu.TabIndex = 0
        Me.lblSophieu.Text = "Số phiếu:"
        '
        'dNgaylap
        '
        Me.dNgaylap.EditValue = Nothing
        Me.dNgaylap.Location = New System.Drawing.Point(341, 50)
        Me.dNgaylap.Name = "dNgaylap"
        Me.dNgaylap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgaylap.Properties.Appearance.Options.UseFont = True
        Me.dNgaylap.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaylap.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaylap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.dNgaylap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaylap.Size = New System.Drawing.Size(195, 24)
        Me.dNgaylap.TabIndex = 4
        '
        'cobHTTT
        '
        Me.cobHTTT.Location = New System.Drawing.Point(712, 50)
        Me.cobHTTT.Name = "cobHTTT"
        Me.cobHTTT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cobHTTT.Properties.Appearance.Options.UseFont = True
        Me.cobHTTT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.cobHTTT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.cobHTTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cobHTTT.Properties.Items.AddRange(New Object() {"Công nợ", "Tiền mặt"})
        Me.cobHTTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cobHTTT.Size = New System.Drawing.Size(165, 24)
        Me.cobHTTT.TabIndex = 5
        '
        'frmPhieubanhang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1334, 725)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhieubanhang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu bán hàng"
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
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNocu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThanhtien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDongia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaMH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cobHTTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
