<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhieuhoiNo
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblSophieu = New DevExpress.XtraEditors.LabelControl()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.lblNgaylap = New DevExpress.XtraEditors.LabelControl()
        Me.dNgaylap = New DevExpress.XtraEditors.DateEdit()
        Me.lblTienhoi = New DevExpress.XtraEditors.LabelControl()
        Me.txtTienhoi = New DevExpress.XtraEditors.TextEdit()
        Me.lblKhachhang = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaKH = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKH = New DevExpress.XtraEditors.TextEdit()
        Me.lblGhichu = New DevExpress.XtraEditors.LabelControl()
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit()
        Me.cmdMoi = New System.Windows.Forms.Button()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdBoqua = New System.Windows.Forms.Button()
        Me.cmdXoa = New System.Windows.Forms.Button()
        Me.cmdSua = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienhoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblSophieu)
        Me.PanelControl1.Controls.Add(Me.txtSophieu)
        Me.PanelControl1.Controls.Add(Me.lblNgaylap)
        Me.PanelControl1.Controls.Add(Me.dNgaylap)
        Me.PanelControl1.Controls.Add(Me.lblTienhoi)
        Me.PanelControl1.Controls.Add(Me.txtTienhoi)
        Me.PanelControl1.Controls.Add(Me.lblKhachhang)
        Me.PanelControl1.Controls.Add(Me.txtMaKH)
        Me.PanelControl1.Controls.Add(Me.txtTenKH)
        Me.PanelControl1.Controls.Add(Me.lblGhichu)
        Me.PanelControl1.Controls.Add(Me.txtGhichu)
        Me.PanelControl1.Controls.Add(Me.cmdMoi)
        Me.PanelControl1.Controls.Add(Me.cmdLuu)
        Me.PanelControl1.Controls.Add(Me.cmdBoqua)
        Me.PanelControl1.Controls.Add(Me.cmdXoa)
        Me.PanelControl1.Controls.Add(Me.cmdSua)
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1034, 164)
        Me.PanelControl1.TabIndex = 0
        '
        'lblSophieu
        '
        Me.lblSophieu.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSophieu.Location = New System.Drawing.Point(9, 20)
        Me.lblSophieu.Name = "lblSophieu"
        Me.lblSophieu.Size = New System.Drawing.Size(58, 17)
        Me.lblSophieu.TabIndex = 1
        Me.lblSophieu.Text = "Số phiếu:"
        '
        'txtSophieu
        '
        Me.txtSophieu.Enabled = False
        Me.txtSophieu.Location = New System.Drawing.Point(103, 16)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSophieu.Properties.Appearance.Options.UseFont = True
        Me.txtSophieu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtSophieu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtSophieu.Size = New System.Drawing.Size(120, 24)
        Me.txtSophieu.TabIndex = 2
        '
        'lblNgaylap
        '
        Me.lblNgaylap.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgaylap.Location = New System.Drawing.Point(240, 20)
        Me.lblNgaylap.Name = "lblNgaylap"
        Me.lblNgaylap.Size = New System.Drawing.Size(58, 17)
        Me.lblNgaylap.TabIndex = 3
        Me.lblNgaylap.Text = "Ngày lập:"
        '
        'dNgaylap
        '
        Me.dNgaylap.EditValue = Nothing
        Me.dNgaylap.Location = New System.Drawing.Point(310, 16)
        Me.dNgaylap.Name = "dNgaylap"
        Me.dNgaylap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgaylap.Properties.Appearance.Options.UseFont = True
        Me.dNgaylap.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgaylap.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgaylap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgaylap.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.dNgaylap.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgaylap.Size = New System.Drawing.Size(174, 24)
        Me.dNgaylap.TabIndex = 4
        '
        'lblTienhoi
        '
        Me.lblTienhoi.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTienhoi.Location = New System.Drawing.Point(500, 20)
        Me.lblTienhoi.Name = "lblTienhoi"
        Me.lblTienhoi.Size = New System.Drawing.Size(60, 17)
        Me.lblTienhoi.TabIndex = 5
        Me.lblTienhoi.Text = "Tiền hỏi:"
        '
        'txtTienhoi
        '
        Me.txtTienhoi.Location = New System.Drawing.Point(570, 16)
        Me.txtTienhoi.Name = "txtTienhoi"
        Me.txtTienhoi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienhoi.Properties.Appearance.Options.UseFont = True
        Me.txtTienhoi.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTienhoi.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTienhoi.Properties.Mask.EditMask = "n0"
        Me.txtTienhoi.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTienhoi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTienhoi.Size = New System.Drawing.Size(174, 24)
        Me.txtTienhoi.TabIndex = 6
        '
        'lblKhachhang
        '
        Me.lblKhachhang.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachhang.Location = New System.Drawing.Point(9, 54)
        Me.lblKhachhang.Name = "lblKhachhang"
        Me.lblKhachhang.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachhang.TabIndex = 7
        Me.lblKhachhang.Text = "Khách hàng:"
        '
        'txtMaKH
        '
        Me.txtMaKH.Location = New System.Drawing.Point(103, 50)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Properties.Appearance.Options.UseFont = True
        Me.txtMaKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMaKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMaKH.Size = New System.Drawing.Size(120, 24)
        Me.txtMaKH.TabIndex = 8
        '
        'txtTenKH
        '
        Me.txtTenKH.Enabled = False
        Me.txtTenKH.Location = New System.Drawing.Point(223, 50)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH.Properties.Appearance.Options.UseFont = True
        Me.txtTenKH.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKH.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKH.Size = New System.Drawing.Size(521, 24)
        Me.txtTenKH.TabIndex = 9
        '
        'lblGhichu
        '
        Me.lblGhichu.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGhichu.Location = New System.Drawing.Point(9, 88)
        Me.lblGhichu.Name = "lblGhichu"
        Me.lblGhichu.Size = New System.Drawing.Size(55, 17)
        Me.lblGhichu.TabIndex = 10
        Me.lblGhichu.Text = "Ghi chú:"
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(103, 84)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGhichu.Properties.Appearance.Options.UseFont = True
        Me.txtGhichu.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtGhichu.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtGhichu.Size = New System.Drawing.Size(641, 24)
        Me.txtGhichu.TabIndex = 11
        '
        'cmdMoi
        '
        Me.cmdMoi.AutoSize = True
        Me.cmdMoi.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoi.Location = New System.Drawing.Point(7, 122)
        Me.cmdMoi.Name = "cmdMoi"
        Me.cmdMoi.Size = New System.Drawing.Size(108, 31)
        Me.cmdMoi.TabIndex = 12
        Me.cmdMoi.Text = "Phiếu mới"
        Me.cmdMoi.UseVisualStyleBackColor = True
        '
        'cmdLuu
        '
        Me.cmdLuu.AutoSize = True
        Me.cmdLuu.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLuu.Location = New System.Drawing.Point(117, 122)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(63, 31)
        Me.cmdLuu.TabIndex = 13
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdBoqua
        '
        Me.cmdBoqua.AutoSize = True
        Me.cmdBoqua.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBoqua.Location = New System.Drawing.Point(181, 122)
        Me.cmdBoqua.Name = "cmdBoqua"
        Me.cmdBoqua.Size = New System.Drawing.Size(87, 31)
        Me.cmdBoqua.TabIndex = 14
        Me.cmdBoqua.Text = "Bỏ qua"
        Me.cmdBoqua.UseVisualStyleBackColor = True
        '
        'cmdXoa
        '
        Me.cmdXoa.AutoSize = True
        Me.cmdXoa.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXoa.Location = New System.Drawing.Point(270, 122)
        Me.cmdXoa.Name = "cmdXoa"
        Me.cmdXoa.Size = New System.Drawing.Size(64, 31)
        Me.cmdXoa.TabIndex = 15
        Me.cmdXoa.Text = "Xoá"
        Me.cmdXoa.UseVisualStyleBackColor = True
        '
        'cmdSua
        '
        Me.cmdSua.AutoSize = True
        Me.cmdSua.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSua.Location = New System.Drawing.Point(336, 122)
        Me.cmdSua.Name = "cmdSua"
        Me.cmdSua.Size = New System.Drawing.Size(64, 31)
        Me.cmdSua.TabIndex = 16
        Me.cmdSua.Text = "Sửa"
        Me.cmdSua.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Location = New System.Drawing.Point(401, 122)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(79, 31)
        Me.cmdThoat.TabIndex = 17
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 164)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(1034, 434)
        Me.gv1.TabIndex = 18
        Me.gv1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.ColumnPanelRowHeight = 40
        Me.GridView1.GridControl = Me.gv1
        Me.GridView1.IndicatorWidth = 40
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.RowAutoHeight = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'frmPhieuhoiNo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 598)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhieuhoiNo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu hỏi nợ"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgaylap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienhoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSophieu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNgaylap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dNgaylap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTienhoi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTienhoi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKhachhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblGhichu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdBoqua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
