<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhieutangpham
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
        Me.gv2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.lblSL = New DevExpress.XtraEditors.LabelControl()
        Me.txtDVT = New DevExpress.XtraEditors.TextEdit()
        Me.lblDVT = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenTP = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaTP = New DevExpress.XtraEditors.TextEdit()
        Me.lblMaTP = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.lblKhachhang = New DevExpress.XtraEditors.LabelControl()
        Me.dNgaylap = New DevExpress.XtraEditors.DateEdit()
        Me.lblNgaylap = New DevExpress.XtraEditors.LabelControl()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.lblSophieu = New DevExpress.XtraEditors.LabelControl()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenTP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaTP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'gv2
        '
        Me.gv2.Dock = System.Windows.Forms.DockStyle.Right
        Me.gv2.MainView = Me.GridView2
        Me.gv2.Name = "gv2"
        Me.gv2.Size = New System.Drawing.Size(430, 400)
        Me.gv2.TabIndex = 1
        Me.gv2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        Me.GridView2.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView2.GridControl = Me.gv2
        Me.GridView2.IndicatorWidth = 40
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdBoqua)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Controls.Add(Me.cmdDelete)
        Me.PanelControl1.Controls.Add(Me.cmdAdd)
        Me.PanelControl1.Controls.Add(Me.txtSL)
        Me.PanelControl1.Controls.Add(Me.lblSL)
        Me.PanelControl1.Controls.Add(Me.txtDVT)
        Me.PanelControl1.Controls.Add(Me.lblDVT)
        Me.PanelControl1.Controls.Add(Me.txtTenTP)
        Me.PanelControl1.Controls.Add(Me.txtMaTP)
        Me.PanelControl1.Controls.Add(Me.lblMaTP)
        Me.PanelControl1.Controls.Add(Me.txtTenKH)
        Me.PanelControl1.Controls.Add(Me.txtMaKH)
        Me.PanelControl1.Controls.Add(Me.lblKhachhang)
        Me.PanelControl1.Controls.Add(Me.dNgaylap)
        Me.PanelControl1.Controls.Add(Me.lblNgaylap)
        Me.PanelControl1.Controls.Add(Me.txtSophieu)
        Me.PanelControl1.Controls.Add(Me.lblSophieu)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(960, 185)
        Me.PanelControl1.TabIndex = 0
        '
        'cmdThoat
        '
        Me.cmdThoat.Location = New System.Drawing.Point(485, 145)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(90, 31)
        Me.cmdThoat.TabIndex = 15
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.Location = New System.Drawing.Point(390, 145)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(90, 31)
        Me.cmdSua.TabIndex = 14
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.Location = New System.Drawing.Point(295, 145)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(90, 31)
        Me.cmdXoa.TabIndex = 13
        Me.cmdXoa.Text = "Xóa"
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdBoqua
        '
        Me.cmdBoqua.Location = New System.Drawing.Point(200, 145)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(90, 31)
        Me.cmdBoqua.TabIndex = 12
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.Location = New System.Drawing.Point(105, 145)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(90, 31)
        Me.cmdLuu.TabIndex = 11
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdMoi
        '
        Me.cmdMoi.Location = New System.Drawing.Point(10, 145)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(90, 31)
        Me.cmdMoi.TabIndex = 10
        Me.cmdMoi.Text = "Mới"
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(815, 75)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 31)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.Text = "Xóa"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(720, 75)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(90, 31)
        Me.cmdAdd.TabIndex = 8
        Me.cmdAdd.Text = "Thêm"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtSL
        '
        Me.txtSL.Location = New System.Drawing.Point(630, 78)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSL.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSL.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSL.Size = New System.Drawing.Size(80, 24)
        Me.txtSL.TabIndex = 7
        '
        'lblSL
        '
        Me.lblSL.Location = New System.Drawing.Point(560, 81)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(62, 17)
        Me.lblSL.TabIndex = 0
        Me.lblSL.Text = "Số lượng:"
        '
        'txtDVT
        '
        Me.txtDVT.Enabled = False
        Me.txtDVT.Location = New System.Drawing.Point(480, 78)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Size = New System.Drawing.Size(70, 24)
        Me.txtDVT.TabIndex = 6
        '
        'lblDVT
        '
        Me.lblDVT.Location = New System.Drawing.Point(435, 81)
        Me.lblDVT.Name = "lblDVT"
        Me.lblDVT.Size = New System.Drawing.Size(30, 17)
        Me.lblDVT.TabIndex = 0
        Me.lblDVT.Text = "ĐVT:"
        '
        'txtTenTP
        '
        Me.txtTenTP.Enabled = False
        Me.txtTenTP.Location = New System.Drawing.Point(205, 78)
        Me.txtTenTP.Name = "txtTenTP"
        Me.txtTenTP.Size = New System.Drawing.Size(220, 24)
        Me.txtTenTP.TabIndex = 5
        '
        'txtMaTP
        '
        Me.txtMaTP.Location = New System.Drawing.Point(100, 78)
        Me.txtMaTP.Name = "txtMaTP"
        Me.txtMaTP.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaTP.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaTP.Size = New System.Drawing.Size(100, 24)
        Me.txtMaTP.TabIndex = 4
        '
        'lblMaTP
        '
        Me.lblMaTP.Location = New System.Drawing.Point(10, 81)
        Me.lblMaTP.Name = "lblMaTP"
        Me.lblMaTP.Size = New System.Drawing.Size(75, 17)
        Me.lblMaTP.TabIndex = 0
        Me.lblMaTP.Text = "Tặng phẩm:"
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(225, 45)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Size = New System.Drawing.Size(290, 24)
        Me.txtTenKH.TabIndex = 3
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(100, 45)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaKH.Size = New System.Drawing.Size(120, 24)
        Me.txtMaKH.TabIndex = 2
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
        Me.dNgaylap.TabIndex = 1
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
        Me.txtSophieu.TabIndex = 0
        '
        'lblSophieu
        '
        Me.lblSophieu.Location = New System.Drawing.Point(10, 15)
        Me.lblSophieu.Name = "lblSophieu"
        Me.lblSophieu.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieu.TabIndex = 0
        Me.lblSophieu.Text = "Số phiếu:"
        '
        'frmPhieutangpham
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 600)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.gv2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhieutangpham"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu tặng phẩm"
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDVT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenTP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaTP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoqua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtSL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDVT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenTP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaTP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaTP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKhachhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dNgaylap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblNgaylap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSophieu As DevExpress.XtraEditors.LabelControl
End Class
