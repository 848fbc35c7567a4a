<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongkeBanhang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongkeBanhang))
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.rdoAll = New System.Windows.Forms.RadioButton()
        Me.rdoTrahang = New System.Windows.Forms.RadioButton()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.cmdInDS = New System.Windows.Forms.Button()
        Me.rdoBanhang = New System.Windows.Forms.RadioButton()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.dDenngay = New DevExpress.XtraEditors.DateEdit()
        Me.lblDenngay = New DevExpress.XtraEditors.LabelControl()
        Me.dTungay = New DevExpress.XtraEditors.DateEdit()
        Me.lblTungay = New DevExpress.XtraEditors.LabelControl()
        Me.lblKhachHangT = New DevExpress.XtraEditors.LabelControl()
        Me.txtMakhT = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKHT = New DevExpress.XtraEditors.TextEdit()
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
        Me.SuspendLayout()
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 99)
        Me.gv1.LookAndFeel.SkinName = "VS2010"
        Me.gv1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(948, 509)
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
        Me.PanelControl2.Controls.Add(Me.rdoAll)
        Me.PanelControl2.Controls.Add(Me.rdoTrahang)
        Me.PanelControl2.Controls.Add(Me.cmdThoat)
        Me.PanelControl2.Controls.Add(Me.cmdInDS)
        Me.PanelControl2.Controls.Add(Me.rdoBanhang)
        Me.PanelControl2.Controls.Add(Me.cmdXem)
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
        Me.PanelControl2.Size = New System.Drawing.Size(948, 99)
        Me.PanelControl2.TabIndex = 2
        '
        'rdoAll
        '
        Me.rdoAll.AutoSize = True
        Me.rdoAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rdoAll.Location = New System.Drawing.Point(733, 58)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(64, 21)
        Me.rdoAll.TabIndex = 2
        Me.rdoAll.Text = "Tất cả"
        Me.rdoAll.UseVisualStyleBackColor = True
        '
        'rdoTrahang
        '
        Me.rdoTrahang.AutoSize = True
        Me.rdoTrahang.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rdoTrahang.Location = New System.Drawing.Point(632, 58)
        Me.rdoTrahang.Name = "rdoTrahang"
        Me.rdoTrahang.Size = New System.Drawing.Size(81, 21)
        Me.rdoTrahang.TabIndex = 2
        Me.rdoTrahang.Text = "Trả hàng"
        Me.rdoTrahang.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Image = CType(resources.GetObject("cmdThoat.Image"), System.Drawing.Image)
        Me.cmdThoat.Location = New System.Drawing.Point(786, 17)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(70, 31)
        Me.cmdThoat.TabIndex = 31
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'cmdInDS
        '
        Me.cmdInDS.AutoSize = True
        Me.cmdInDS.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInDS.Image = CType(resources.GetObject("cmdInDS.Image"), System.Drawing.Image)
        Me.cmdInDS.Location = New System.Drawing.Point(644, 17)
        Me.cmdInDS.Name = "cmdInDS"
        Me.cmdInDS.Size = New System.Drawing.Size(136, 31)
        Me.cmdInDS.TabIndex = 31
        Me.cmdInDS.Text = "In danh sách"
        Me.cmdInDS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdInDS.UseVisualStyleBackColor = True
        '
        'rdoBanhang
        '
        Me.rdoBanhang.AutoSize = True
        Me.rdoBanhang.Checked = True
        Me.rdoBanhang.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.rdoBanhang.Location = New System.Drawing.Point(530, 58)
        Me.rdoBanhang.Name = "rdoBanhang"
        Me.rdoBanhang.Size = New System.Drawing.Size(84, 21)
        Me.rdoBanhang.TabIndex = 1
        Me.rdoBanhang.TabStop = True
        Me.rdoBanhang.Text = "Bán hàng"
        Me.rdoBanhang.UseVisualStyleBackColor = True
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Image = CType(resources.GetObject("cmdXem.Image"), System.Drawing.Image)
        Me.cmdXem.Location = New System.Drawing.Point(524, 17)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(114, 31)
        Me.cmdXem.TabIndex = 31
        Me.cmdXem.Text = "Chấp nhận"
        Me.cmdXem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'dDenngay
        '
        Me.dDenngay.EditValue = Nothing
        Me.dDenngay.Location = New System.Drawing.Point(357, 20)
        Me.dDenngay.Name = "dDenngay"
        Me.dDenngay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dDenngay.Properties.Appearance.Options.UseFont = True
        Me.dDenngay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dDenngay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dDenngay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dDenngay.Size = New System.Drawing.Size(161, 24)
        Me.dDenngay.TabIndex = 27
        '
        'lblDenngay
        '
        Me.lblDenngay.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenngay.Location = New System.Drawing.Point(270, 24)
        Me.lblDenngay.Name = "lblDenngay"
        Me.lblDenngay.Size = New System.Drawing.Size(65, 17)
        Me.lblDenngay.TabIndex = 0
        Me.lblDenngay.Text = "Đến ngày:"
        '
        'dTungay
        '
        Me.dTungay.EditValue = Nothing
        Me.dTungay.Location = New System.Drawing.Point(107, 20)
        Me.dTungay.Name = "dTungay"
        Me.dTungay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dTungay.Properties.Appearance.Options.UseFont = True
        Me.dTungay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dTungay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dTungay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dTungay.Size = New System.Drawing.Size(157, 24)
        Me.dTungay.TabIndex = 26
        '
        'lblTungay
        '
        Me.lblTungay.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTungay.Location = New System.Drawing.Point(12, 24)
        Me.lblTungay.Name = "lblTungay"
        Me.lblTungay.Size = New System.Drawing.Size(57, 17)
        Me.lblTungay.TabIndex = 0
        Me.lblTungay.Text = "Từ ngày:"
        '
        'lblKhachHangT
        '
        Me.lblKhachHangT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachHangT.Location = New System.Drawing.Point(11, 60)
        Me.lblKhachHangT.Name = "lblKhachHangT"
        Me.lblKhachHangT.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachHangT.TabIndex = 0
        Me.lblKhachHangT.Text = "Khách hàng:"
        '
        'txtMakhT
        '
        Me.txtMakhT.Location = New System.Drawing.Point(108, 56)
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
        Me.txtTenKHT.Location = New System.Drawing.Point(193, 56)
        Me.txtTenKHT.Name = "txtTenKHT"
        Me.txtTenKHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKHT.Properties.Appearance.Options.UseFont = True
        Me.txtTenKHT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKHT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKHT.Size = New System.Drawing.Size(325, 24)
        Me.txtTenKHT.TabIndex = 5
        '
        'frmThongkeBanhang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 608)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmThongkeBanhang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông kê bán hàng"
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDenngay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTungay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents lblKhachHangT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMakhT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenKHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rdoTrahang As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBanhang As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
