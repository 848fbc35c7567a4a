<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhieuthuNo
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
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit()
        Me.lblGhichu = New DevExpress.XtraEditors.LabelControl()
        Me.txtConno = New DevExpress.XtraEditors.TextEdit()
        Me.lblConno = New DevExpress.XtraEditors.LabelControl()
        Me.txtDatra = New DevExpress.XtraEditors.TextEdit()
        Me.lblDatra = New DevExpress.XtraEditors.LabelControl()
        Me.txtNocu = New DevExpress.XtraEditors.TextEdit()
        Me.lblNocu = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.lblKhachhang = New DevExpress.XtraEditors.LabelControl()
        Me.dNgaylap = New DevExpress.XtraEditors.DateEdit()
        Me.lblNgaylap = New DevExpress.XtraEditors.LabelControl()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.lblSophieu = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.dDenngay = New DevExpress.XtraEditors.DateEdit()
        Me.lblDenngay = New DevExpress.XtraEditors.LabelControl()
        Me.dTungay = New DevExpress.XtraEditors.DateEdit()
        Me.lblTungay = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenKHT = New DevExpress.XtraEditors.TextEdit()
        Me.txtMakhT = New DevExpress.XtraEditors.TextEdit()
        Me.lblKhachHangT = New DevExpress.XtraEditors.LabelControl()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNocu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.TabIndex = 2
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Controls.Add(Me.cmdIn)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdBoqua)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Controls.Add(Me.txtGhichu)
        Me.PanelControl1.Controls.Add(Me.lblGhichu)
        Me.PanelControl1.Controls.Add(Me.txtConno)
        Me.PanelControl1.Controls.Add(Me.lblConno)
        Me.PanelControl1.Controls.Add(Me.txtDatra)
        Me.PanelControl1.Controls.Add(Me.lblDatra)
        Me.PanelControl1.Controls.Add(Me.txtNocu)
        Me.PanelControl1.Controls.Add(Me.lblNocu)
        Me.PanelControl1.Controls.Add(Me.txtTenKH)
        Me.PanelControl1.Controls.Add(Me.txtMaKH)
        Me.PanelControl1.Controls.Add(Me.lblKhachhang)
        Me.PanelControl1.Controls.Add(Me.dNgaylap)
        Me.PanelControl1.Controls.Add(Me.lblNgaylap)
        Me.PanelControl1.Controls.Add(Me.txtSophieu)
        Me.PanelControl1.Controls.Add(Me.lblSophieu)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 50)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(980, 185)
        Me.PanelControl1.TabIndex = 1
        '
        'cmdThoat
        '
        Me.cmdThoat.Location = New System.Drawing.Point(580, 145)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(90, 31)
        Me.cmdThoat.TabIndex = 17
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdIn
        '
        Me.cmdIn.Location = New System.Drawing.Point(485, 145)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.Size = New System.Drawing.Size(90, 31)
        Me.cmdIn.TabIndex = 16
        Me.cmdIn.Text = "In"
        Me.cmdIn.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.Location = New System.Drawing.Point(390, 145)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(90, 31)
        Me.cmdSua.TabIndex = 15
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.Location = New System.Drawing.Point(295, 145)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(90, 31)
        Me.cmdXoa.TabIndex = 14
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoqua
        '
        Me.cmdBoqua.Location = New System.Drawing.Point(200, 145)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(90, 31)
        Me.cmdBoqua.TabIndex = 13
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.Location = New System.Drawing.Point(105, 145)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(90, 31)
        Me.cmdLuu.TabIndex = 12
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.Location = New System.Drawing.Point(10, 145)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(90, 31)
        Me.cmdMoi.TabIndex = 11
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(100, 111)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtGhichu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtGhichu.Size = New System.Drawing.Size(550, 24)
        Me.txtGhichu.TabIndex = 10
        '
        'lblGhichu
        '
        Me.lblGhichu.Location = New System.Drawing.Point(10, 114)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Size = New System.Drawing.Size(55, 17)
        Me.lblGhichu.TabIndex = 0
        Me.lblGhichu.Text = "Ghi chú:"
        '
        'txtConno
        '
        Me.txtConno.Enabled = False
        Me.txtConno.Location = New System.Drawing.Point(530, 78)
        Me.txtConno.Name = "txtConno"
        Me.txtConno.Properties.Mask.EditMask = "n0"
        Me.txtConno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtConno.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtConno.Size = New System.Drawing.Size(120, 24)
        Me.txtConno.TabIndex = 9
        '
        'lblConno
        '
        Me.lblConno.Location = New System.Drawing.Point(460, 81)
        Me.lblConno.Name = "lblConno"
        Me.lblConno.Size = New System.Drawing.Size(50, 17)
        Me.lblConno.TabIndex = 0
        Me.lblConno.Text = "Còn nợ:"
        '
        'txtDatra
        '
        Me.txtDatra.Location = New System.Drawing.Point(320, 78)
        Me.txtDatra.Name = "txtDatra"
        Me.txtDatra.Properties.Mask.EditMask = "n0"
        Me.txtDatra.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtDatra.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDatra.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtDatra.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtDatra.Size = New System.Drawing.Size(120, 24)
        Me.txtDatra.TabIndex = 8
        '
        'lblDatra
        '
        Me.lblDatra.Location = New System.Drawing.Point(240, 81)
        Me.lblDatra.Name = "lblDatra"
        Me.lblDatra.Size = New System.Drawing.Size(45, 17)
        Me.lblDatra.TabIndex = 0
        Me.lblDatra.Text = "Đã trả:"
        '
        'txtNocu
        '
        Me.txtNocu.Enabled = False
        Me.txtNocu.Location = New System.Drawing.Point(100, 78)
        Me.txtNocu.Name = "txtNocu"
        Me.txtNocu.Properties.Mask.EditMask = "n0"
        Me.txtNocu.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNocu.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNocu.Size = New System.Drawing.Size(120, 24)
        Me.txtNocu.TabIndex = 7
        '
        'lblNocu
        '
        Me.lblNocu.Location = New System.Drawing.Point(10, 81)
        Me.lblNocu.Name = "lblNocu"
        Me.lblNocu.Size = New System.Drawing.Size(45, 17)
        Me.lblNocu.TabIndex = 0
        Me.lblNocu.Text = "Nợ cũ:"
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(225, 45)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Size = New System.Drawing.Size(290, 24)
        Me.txtTenKH.TabIndex = 6
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(100, 45)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaKH.Size = New System.Drawing.Size(120, 24)
        Me.txtMaKH.TabIndex = 5
        '
        'lblKhachhang
        '
        Me.lblKhachhang.Location = New System.Drawing.Point(10, 48)
        Me.lblKhachhang.Name = "lblKhachhang"
        Me.lblKhachhang.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachhang.TabIndex = 0
        Me.lblKhachhang.Text = "Khách hàng:"
        '
        'dNgaylap
        '
        Me.dNgaylap.EditValue = Nothing
        Me.dNgaylap.Location = New System.Drawing.Point(320, 12)
        Me.dNgaylap.Name = "dNgaylap"
        Me.dNgaylap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.dNgaylap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaylap.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaylap.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaylap.Size = New System.Drawing.Size(195, 24)
        Me.dNgaylap.TabIndex = 4
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Location = New System.Drawing.Point(240, 15)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Size = New System.Drawing.Size(60, 17)
        Me.lblNgaylap.TabIndex = 0
        Me.lblNgaylap.Text = "Ngày lập:"
        '
        'txtSophieu
        '
        Me.txtSophieu.Enabled = False
        Me.txtSophieu.Location = New System.Drawing.Point(100, 12)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Size = New System.Drawing.Size(120, 24)
        Me.txtSophieu.TabIndex = 3
        '
        'lblSophieu
        '
        Me.lblSophieu.Location = New System.Drawing.Point(10, 15)
        Me.lblSophieu.Name = "lblSophieu"
        Me.lblSophieu.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieu.TabIndex = 0
        Me.lblSophieu.Text = "Số phiếu:"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.cmdXem)
        Me.PanelControl2.Controls.Add(Me.dDenngay)
        Me.PanelControl2.Controls.Add(Me.lblDenngay)
        Me.PanelControl2.Controls.Add(Me.dTungay)
        Me.PanelControl2.Controls.Add(Me.lblTungay)
        Me.PanelControl2.Controls.Add(Me.txtTenKHT)
        Me.PanelControl2.Controls.Add(Me.txtMakhT)
        Me.PanelControl2.Controls.Add(Me.lblKhachHangT)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(980, 50)
        Me.PanelControl2.TabIndex = 0
        '
        'cmdXem
        '
        Me.cmdXem.Location = New System.Drawing.Point(850, 9)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(110, 31)
        Me.cmdXem.TabIndex = 4
        Me.cmdXem.Text = "Chấp nhận"
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'dDenngay
        '
        Me.dDenngay.EditValue = Nothing
        Me.dDenngay.Location = New System.Drawing.Point(715, 12)
        Me.dDenngay.Name = "dDenngay"
        Me.dDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenngay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenngay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dDenngay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dDenngay.Size = New System.Drawing.Size(120, 24)
        Me.dDenngay.TabIndex = 3
        '
        'lblDenngay
        '
        Me.lblDenngay.Location = New System.Drawing.Point(640, 15)
        Me.lblDenngay.Name = "lblDenngay"
        Me.lblDenngay.Size = New System.Drawing.Size(65, 17)
        Me.lblDenngay.TabIndex = 0
        Me.lblDenngay.Text = "Đến ngày:"
        '
        'dTungay
        '
        Me.dTungay.EditValue = Nothing
        Me.dTungay.Location = New System.Drawing.Point(510, 12)
        Me.dTungay.Name = "dTungay"
        Me.dTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTungay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTungay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dTungay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dTungay.Size = New System.Drawing.Size(120, 24)
        Me.dTungay.TabIndex = 2
        '
        'lblTungay
        '
        Me.lblTungay.Location = New System.Drawing.Point(440, 15)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(55, 17)
        Me.lblTungay.TabIndex = 0
        Me.lblTungay.Text = "Từ ngày:"
        '
        'txtTenKHT
        '
        Me.txtTenKHT.Enabled = False
        Me.txtTenKHT.Location = New System.Drawing.Point(205, 12)
        Me.txtTenKHT.Name = "txtTenKHT"
        Me.txtTenKHT.Size = New System.Drawing.Size(220, 24)
        Me.txtTenKHT.TabIndex = 1
        '
        'txtMakhT
        '
        Me.txtMakhT.Location = New System.Drawing.Point(100, 12)
        Me.txtMakhT.Name = "txtMakhT"
        Me.txtMakhT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMakhT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMakhT.Size = New System.Drawing.Size(100, 24)
        Me.txtMakhT.TabIndex = 0
        '
        'lblKhachHangT
        '
        Me.lblKhachHangT.Location = New System.Drawing.Point(10, 15)
        Me.lblKhachHangT.Name = "lblKhachHangT"
        Me.lblKhachHangT.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachHangT.TabIndex = 0
        Me.lblKhachHangT.Text = "Khách hàng:"
        '
        'frmPhieuthuNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhieuthuNo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu thu nợ"
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNocu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.dDenngay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dDenngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dTungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoqua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtConno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblConno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDatra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDatra As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNocu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNocu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKhachhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dNgaylap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblNgaylap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSophieu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDenngay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTungay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenKHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMakhT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKhachHangT As DevExpress.XtraEditors.LabelControl
End Class
