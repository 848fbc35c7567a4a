<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaiDatThamSo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaiDatThamSo))
        Me.lblTenDV = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenDV = New DevExpress.XtraEditors.TextEdit()
        Me.lblDiachiDV = New DevExpress.XtraEditors.LabelControl()
        Me.txtDiachi = New DevExpress.XtraEditors.TextEdit()
        Me.lblDienthoaiDV = New DevExpress.XtraEditors.LabelControl()
        Me.txtDienthoai = New DevExpress.XtraEditors.TextEdit()
        Me.lblDiadanh = New DevExpress.XtraEditors.LabelControl()
        Me.txtDiadanh = New DevExpress.XtraEditors.TextEdit()
        Me.pathHinhnen = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblHinhnen = New DevExpress.XtraEditors.LabelControl()
        Me.lblHinhLogo = New DevExpress.XtraEditors.LabelControl()
        Me.pathHinhlogo = New DevExpress.XtraEditors.ButtonEdit()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.lblFontHT = New DevExpress.XtraEditors.LabelControl()
        Me.btFontHT = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblChuHT = New DevExpress.XtraEditors.LabelControl()
        Me.txtCochuHT = New DevExpress.XtraEditors.TextEdit()
        Me.lblChuRP = New DevExpress.XtraEditors.LabelControl()
        Me.txtCochuRP = New DevExpress.XtraEditors.TextEdit()
        Me.lblFontRP = New DevExpress.XtraEditors.LabelControl()
        Me.btFontRP = New DevExpress.XtraEditors.ButtonEdit()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblSaoluu = New DevExpress.XtraEditors.LabelControl()
        Me.pathSaoluu = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblMST = New DevExpress.XtraEditors.LabelControl()
        Me.txtMST = New DevExpress.XtraEditors.TextEdit()
        Me.lblSoTK = New DevExpress.XtraEditors.LabelControl()
        Me.txtSoTK = New DevExpress.XtraEditors.TextEdit()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdCapnhat = New System.Windows.Forms.Button()
        Me.lblChuTK = New DevExpress.XtraEditors.LabelControl()
        Me.txtChuTK = New DevExpress.XtraEditors.TextEdit()
        Me.txtNganhang = New DevExpress.XtraEditors.TextEdit()
        Me.lblNganhang = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtTenDV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiachi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienthoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiadanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathHinhnen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathHinhlogo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFontHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCochuHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCochuRP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFontRP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChuTK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNganhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTenDV
        '
        Me.lblTenDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenDV.Location = New System.Drawing.Point(16, 18)
        Me.lblTenDV.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTenDV.Name = "lblTenDV"
        Me.lblTenDV.Size = New System.Drawing.Size(76, 18)
        Me.lblTenDV.TabIndex = 0
        Me.lblTenDV.Text = "Tên đơn vị:"
        '
        'txtTenDV
        '
        Me.txtTenDV.Location = New System.Drawing.Point(146, 15)
        Me.txtTenDV.Name = "txtTenDV"
        Me.txtTenDV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenDV.Properties.Appearance.Options.UseFont = True
        Me.txtTenDV.Size = New System.Drawing.Size(408, 24)
        Me.txtTenDV.TabIndex = 0
        '
        'lblDiachiDV
        '
        Me.lblDiachiDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiachiDV.Location = New System.Drawing.Point(16, 44)
        Me.lblDiachiDV.Name = "lblDiachiDV"
        Me.lblDiachiDV.Size = New System.Drawing.Size(47, 18)
        Me.lblDiachiDV.TabIndex = 2
        Me.lblDiachiDV.Text = "Địa chỉ:"
        '
        'txtDiachi
        '
        Me.txtDiachi.Location = New System.Drawing.Point(146, 41)
        Me.txtDiachi.Name = "txtDiachi"
        Me.txtDiachi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiachi.Properties.Appearance.Options.UseFont = True
        Me.txtDiachi.Size = New System.Drawing.Size(408, 24)
        Me.txtDiachi.TabIndex = 2
        '
        'lblDienthoaiDV
        '
        Me.lblDienthoaiDV.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDienthoaiDV.Location = New System.Drawing.Point(16, 70)
        Me.lblDienthoaiDV.Name = "lblDienthoaiDV"
        Me.lblDienthoaiDV.Size = New System.Drawing.Size(69, 18)
        Me.lblDienthoaiDV.TabIndex = 2
        Me.lblDienthoaiDV.Text = "Điện thoại:"
        '
        'txtDienthoai
        '
        Me.txtDienthoai.Location = New System.Drawing.Point(146, 67)
        Me.txtDienthoai.Name = "txtDienthoai"
        Me.txtDienthoai.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienthoai.Properties.Appearance.Options.UseFont = True
        Me.txtDienthoai.Properties.MaxLength = 50
        Me.txtDienthoai.Size = New System.Drawing.Size(156, 24)
        Me.txtDienthoai.TabIndex = 3
        '
        'lblDiadanh
        '
        Me.lblDiadanh.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiadanh.Location = New System.Drawing.Point(308, 70)
        Me.lblDiadanh.Name = "lblDiadanh"
        Me.lblDiadanh.Size = New System.Drawing.Size(62, 18)
        Me.lblDiadanh.TabIndex = 2
        Me.lblDiadanh.Text = "Địa danh:"
        '
        'txtDiadanh
        '
        Me.txtDiadanh.Location = New System.Drawing.Point(380, 67)
        Me.txtDiadanh.Name = "txtDiadanh"
        Me.txtDiadanh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiadanh.Properties.Appearance.Options.UseFont = True
        Me.txtDiadanh.Properties.MaxLength = 50
        Me.txtDiadanh.Size = New System.Drawing.Size(174, 24)
        Me.txtDiadanh.TabIndex = 4
        '
        'pathHinhnen
        '
        Me.pathHinhnen.Location = New System.Drawing.Point(146, 183)
        Me.pathHinhnen.Name = "pathHinhnen"
        Me.pathHinhnen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathHinhnen.Properties.Appearance.Options.UseFont = True
        Me.pathHinhnen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.pathHinhnen.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathHinhnen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathHinhnen.Size = New System.Drawing.Size(408, 24)
        Me.pathHinhnen.TabIndex = 9
        '
        'lblHinhnen
        '
        Me.lblHinhnen.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinhnen.Location = New System.Drawing.Point(16, 186)
        Me.lblHinhnen.Name = "lblHinhnen"
        Me.lblHinhnen.Size = New System.Drawing.Size(62, 18)
        Me.lblHinhnen.TabIndex = 2
        Me.lblHinhnen.Text = "Hình nền:"
        '
        'lblHinhLogo
        '
        Me.lblHinhLogo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinhLogo.Location = New System.Drawing.Point(16, 268)
        Me.lblHinhLogo.Name = "lblHinhLogo"
        Me.lblHinhLogo.Size = New System.Drawing.Size(69, 18)
        Me.lblHinhLogo.TabIndex = 2
        Me.lblHinhLogo.Text = "Hình Logo:"
        '
        'pathHinhlogo
        '
        Me.pathHinhlogo.Location = New System.Drawing.Point(146, 265)
        Me.pathHinhlogo.Name = "pathHinhlogo"
        Me.pathHinhlogo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathHinhlogo.Properties.Appearance.Options.UseFont = True
        Me.pathHinhlogo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.pathHinhlogo.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathHinhlogo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathHinhlogo.Size = New System.Drawing.Size(408, 24)
        Me.pathHinhlogo.TabIndex = 14
        '
        'lblFontHT
        '
        Me.lblFontHT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontHT.Location = New System.Drawing.Point(16, 214)
        Me.lblFontHT.Name = "lblFontHT"
        Me.lblFontHT.Size = New System.Drawing.Size(97, 18)
        Me.lblFontHT.TabIndex = 2
        Me.lblFontHT.Text = "Font hệ thống:"
        '
        'btFontHT
        '
        Me.btFontHT.Location = New System.Drawing.Point(146, 211)
        Me.btFontHT.Name = "btFontHT"
        Me.btFontHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFontHT.Properties.Appearance.Options.UseFont = True
        Me.btFontHT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.btFontHT.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btFontHT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.btFontHT.Size = New System.Drawing.Size(156, 24)
        Me.btFontHT.TabIndex = 10
        '
        'lblChuHT
        '
        Me.lblChuHT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuHT.Location = New System.Drawing.Point(355, 214)
        Me.lblChuHT.Name = "lblChuHT"
        Me.lblChuHT.Size = New System.Drawing.Size(114, 18)
        Me.lblChuHT.TabIndex = 2
        Me.lblChuHT.Text = "Cở chữ hệ thống:"
        '
        'txtCochuHT
        '
        Me.txtCochuHT.Enabled = False
        Me.txtCochuHT.Location = New System.Drawing.Point(469, 211)
        Me.txtCochuHT.Name = "txtCochuHT"
        Me.txtCochuHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCochuHT.Properties.Appearance.Options.UseFont = True
        Me.txtCochuHT.Size = New System.Drawing.Size(83, 24)
        Me.txtCochuHT.TabIndex = 11
        '
        'lblChuRP
        '
        Me.lblChuRP.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuRP.Location = New System.Drawing.Point(355, 240)
        Me.lblChuRP.Name = "lblChuRP"
        Me.lblChuRP.Size = New System.Drawing.Size(95, 18)
        Me.lblChuRP.TabIndex = 2
        Me.lblChuRP.Text = "Cở chữ report:"
        '
        'txtCochuRP
        '
        Me.txtCochuRP.Enabled = False
        Me.txtCochuRP.Location = New System.Drawing.Point(469, 237)
        Me.txtCochuRP.Name = "txtCochuRP"
        Me.txtCochuRP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCochuRP.Properties.Appearance.Options.UseFont = True
        Me.txtCochuRP.Size = New System.Drawing.Size(83, 24)
        Me.txtCochuRP.TabIndex = 13
        '
        'lblFontRP
        '
        Me.lblFontRP.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontRP.Location = New System.Drawing.Point(16, 240)
        Me.lblFontRP.Name = "lblFontRP"
        Me.lblFontRP.Size = New System.Drawing.Size(99, 18)
        Me.lblFontRP.TabIndex = 2
        Me.lblFontRP.Text = "Font hệ report:"
        '
        'btFontRP
        '
        Me.btFontRP.Location = New System.Drawing.Point(146, 237)
        Me.btFontRP.Name = "btFontRP"
        Me.btFontRP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFontRP.Properties.Appearance.Options.UseFont = True
        Me.btFontRP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.btFontRP.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.btFontRP.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.btFontRP.Size = New System.Drawing.Size(156, 24)
        Me.btFontRP.TabIndex = 12
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblSaoluu
        '
        Me.lblSaoluu.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaoluu.Location = New System.Drawing.Point(16, 295)
        Me.lblSaoluu.Name = "lblSaoluu"
        Me.lblSaoluu.Size = New System.Drawing.Size(128, 18)
        Me.lblSaoluu.TabIndex = 2
        Me.lblSaoluu.Text = "Đường dẫn backup:"
        '
        'pathSaoluu
        '
        Me.pathSaoluu.Location = New System.Drawing.Point(146, 292)
        Me.pathSaoluu.Name = "pathSaoluu"
        Me.pathSaoluu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pathSaoluu.Properties.Appearance.Options.UseFont = True
        Me.pathSaoluu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.pathSaoluu.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.pathSaoluu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathSaoluu.Size = New System.Drawing.Size(408, 24)
        Me.pathSaoluu.TabIndex = 15
        '
        'lblMST
        '
        Me.lblMST.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMST.Location = New System.Drawing.Point(16, 96)
        Me.lblMST.Name = "lblMST"
        Me.lblMST.Size = New System.Drawing.Size(79, 18)
        Me.lblMST.TabIndex = 2
        Me.lblMST.Text = "Mã số thuế:"
        '
        'txtMST
        '
        Me.txtMST.EditValue = ""
        Me.txtMST.Location = New System.Drawing.Point(146, 93)
        Me.txtMST.Name = "txtMST"
        Me.txtMST.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMST.Properties.Appearance.Options.UseFont = True
        Me.txtMST.Properties.MaxLength = 50
        Me.txtMST.Size = New System.Drawing.Size(156, 24)
        Me.txtMST.TabIndex = 5
        '
        'lblSoTK
        '
        Me.lblSoTK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoTK.Location = New System.Drawing.Point(308, 96)
        Me.lblSoTK.Name = "lblSoTK"
        Me.lblSoTK.Size = New System.Drawing.Size(45, 18)
        Me.lblSoTK.TabIndex = 2
        Me.lblSoTK.Text = "Số TK:"
        '
        'txtSoTK
        '
        Me.txtSoTK.EditValue = ""
        Me.txtSoTK.Location = New System.Drawing.Point(380, 93)
        Me.txtSoTK.Name = "txtSoTK"
        Me.txtSoTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoTK.Properties.Appearance.Options.UseFont = True
        Me.txtSoTK.Size = New System.Drawing.Size(174, 24)
        Me.txtSoTK.TabIndex = 6
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.Location = New System.Drawing.Point(467, 322)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(85, 28)
        Me.cmdThoat.TabIndex = 17
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdCapnhat
        '
        Me.cmdCapnhat.AutoSize = True
        Me.cmdCapnhat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCapnhat.Image = CType(resources.GetObject("cmdCapnhat.Image"), System.Drawing.Image)
        Me.cmdCapnhat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapnhat.Location = New System.Drawing.Point(355, 322)
        Me.cmdCapnhat.Name = "cmdCapnhat"
        Me.cmdCapnhat.Size = New System.Drawing.Size(99, 28)
        Me.cmdCapnhat.TabIndex = 16
        Me.cmdCapnhat.Text = "Cập nhật"
        Me.cmdCapnhat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCapnhat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCapnhat.UseVisualStyleBackColor = True
        '
        'lblChuTK
        '
        Me.lblChuTK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChuTK.Location = New System.Drawing.Point(16, 126)
        Me.lblChuTK.Name = "lblChuTK"
        Me.lblChuTK.Size = New System.Drawing.Size(94, 18)
        Me.lblChuTK.TabIndex = 2
        Me.lblChuTK.Text = "Chủ tài khoản:"
        '
        'txtChuTK
        '
        Me.txtChuTK.EditValue = ""
        Me.txtChuTK.Location = New System.Drawing.Point(146, 123)
        Me.txtChuTK.Name = "txtChuTK"
        Me.txtChuTK.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChuTK.Properties.Appearance.Options.UseFont = True
        Me.txtChuTK.Properties.MaxLength = 50
        Me.txtChuTK.Size = New System.Drawing.Size(406, 24)
        Me.txtChuTK.TabIndex = 7
        '
        'txtNganhang
        '
        Me.txtNganhang.EditValue = ""
        Me.txtNganhang.Location = New System.Drawing.Point(146, 153)
        Me.txtNganhang.Name = "txtNganhang"
        Me.txtNganhang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNganhang.Properties.Appearance.Options.UseFont = True
        Me.txtNganhang.Properties.MaxLength = 50
        Me.txtNganhang.Size = New System.Drawing.Size(406, 24)
        Me.txtNganhang.TabIndex = 8
        '
        'lblNganhang
        '
        Me.lblNganhang.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNganhang.Location = New System.Drawing.Point(16, 156)
        Me.lblNganhang.Name = "lblNganhang"
        Me.lblNganhang.Size = New System.Drawing.Size(76, 18)
        Me.lblNganhang.TabIndex = 62
        Me.lblNganhang.Text = "Ngân hàng:"
        '
        'frmCaiDatThamSo
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 356)
        Me.Controls.Add(Me.txtNganhang)
        Me.Controls.Add(Me.lblNganhang)
        Me.Controls.Add(Me.cmdThoat)
        Me.Controls.Add(Me.cmdCapnhat)
        Me.Controls.Add(Me.btFontRP)
        Me.Controls.Add(Me.btFontHT)
        Me.Controls.Add(Me.pathSaoluu)
        Me.Controls.Add(Me.pathHinhlogo)
        Me.Controls.Add(Me.pathHinhnen)
        Me.Controls.Add(Me.txtSoTK)
        Me.Controls.Add(Me.txtDiadanh)
        Me.Controls.Add(Me.lblSaoluu)
        Me.Controls.Add(Me.lblSoTK)
        Me.Controls.Add(Me.lblDiadanh)
        Me.Controls.Add(Me.lblFontRP)
        Me.Controls.Add(Me.lblFontHT)
        Me.Controls.Add(Me.txtCochuRP)
        Me.Controls.Add(Me.txtCochuHT)
        Me.Controls.Add(Me.txtChuTK)
        Me.Controls.Add(Me.txtMST)
        Me.Controls.Add(Me.txtDienthoai)
        Me.Controls.Add(Me.lblHinhLogo)
        Me.Controls.Add(Me.lblChuRP)
        Me.Controls.Add(Me.lblHinhnen)
        Me.Controls.Add(Me.lblChuTK)
        Me.Controls.Add(Me.lblMST)
        Me.Controls.Add(Me.lblChuHT)
        Me.Controls.Add(Me.lblDienthoaiDV)
        Me.Controls.Add(Me.txtDiachi)
        Me.Controls.Add(Me.lblDiachiDV)
        Me.Controls.Add(Me.txtTenDV)
        Me.Controls.Add(Me.lblTenDV)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaiDatThamSo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cấu hình tham số"
        CType(Me.txtTenDV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiachi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienthoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiadanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathHinhnen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathHinhlogo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFontHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCochuHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCochuRP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFontRP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChuTK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNganhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTenDV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenDV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDiachiDV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiachi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDienthoaiDV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDienthoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDiadanh As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiadanh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pathHinhnen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblHinhnen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHinhLogo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pathHinhlogo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents lblFontHT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btFontHT As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblChuHT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCochuHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblChuRP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCochuRP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFontRP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btFontRP As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents cmdCapnhat As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblSaoluu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pathSaoluu As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblMST As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMST As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSoTK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSoTK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblChuTK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtChuTK As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNganhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNganhang As DevExpress.XtraEditors.LabelControl
End Class
