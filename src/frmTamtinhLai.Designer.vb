<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTamtinhLai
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
        Me.lblKhachHangT = New DevExpress.XtraEditors.LabelControl()
        Me.txtMakhT = New DevExpress.XtraEditors.TextEdit()
        Me.txtTenKHT = New DevExpress.XtraEditors.TextEdit()
        Me.lblNgay = New DevExpress.XtraEditors.LabelControl()
        Me.dNgay = New DevExpress.XtraEditors.DateEdit()
        Me.lblLaisuat = New DevExpress.XtraEditors.LabelControl()
        Me.txtLaisuat = New DevExpress.XtraEditors.TextEdit()
        Me.cmdXem = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.gv1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLaisuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblKhachHangT)
        Me.PanelControl1.Controls.Add(Me.txtMakhT)
        Me.PanelControl1.Controls.Add(Me.txtTenKHT)
        Me.PanelControl1.Controls.Add(Me.lblNgay)
        Me.PanelControl1.Controls.Add(Me.dNgay)
        Me.PanelControl1.Controls.Add(Me.lblLaisuat)
        Me.PanelControl1.Controls.Add(Me.txtLaisuat)
        Me.PanelControl1.Controls.Add(Me.cmdXem)
        Me.PanelControl1.Controls.Add(Me.cmdThoat)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1134, 92)
        Me.PanelControl1.TabIndex = 0
        '
        'lblKhachHangT
        '
        Me.lblKhachHangT.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKhachHangT.Location = New System.Drawing.Point(9, 20)
        Me.lblKhachHangT.Name = "lblKhachHangT"
        Me.lblKhachHangT.Size = New System.Drawing.Size(78, 17)
        Me.lblKhachHangT.TabIndex = 1
        Me.lblKhachHangT.Text = "Khách hàng:"
        '
        'txtMakhT
        '
        Me.txtMakhT.Location = New System.Drawing.Point(120, 16)
        Me.txtMakhT.Name = "txtMakhT"
        Me.txtMakhT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMakhT.Properties.Appearance.Options.UseFont = True
        Me.txtMakhT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtMakhT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtMakhT.Size = New System.Drawing.Size(100, 24)
        Me.txtMakhT.TabIndex = 2
        '
        'txtTenKHT
        '
        Me.txtTenKHT.Enabled = False
        Me.txtTenKHT.Location = New System.Drawing.Point(220, 16)
        Me.txtTenKHT.Name = "txtTenKHT"
        Me.txtTenKHT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKHT.Properties.Appearance.Options.UseFont = True
        Me.txtTenKHT.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtTenKHT.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtTenKHT.Size = New System.Drawing.Size(365, 24)
        Me.txtTenKHT.TabIndex = 3
        '
        'lblNgay
        '
        Me.lblNgay.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNgay.Location = New System.Drawing.Point(9, 54)
        Me.lblNgay.Name = "lblNgay"
        Me.lblNgay.Size = New System.Drawing.Size(85, 17)
        Me.lblNgay.TabIndex = 4
        Me.lblNgay.Text = "Tính đến ngày:"
        '
        'dNgay
        '
        Me.dNgay.EditValue = Nothing
        Me.dNgay.Location = New System.Drawing.Point(120, 50)
        Me.dNgay.Name = "dNgay"
        Me.dNgay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dNgay.Properties.Appearance.Options.UseFont = True
        Me.dNgay.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.dNgay.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.dNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgay.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dNgay.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.dNgay.Size = New System.Drawing.Size(135, 24)
        Me.dNgay.TabIndex = 5
        '
        'lblLaisuat
        '
        Me.lblLaisuat.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaisuat.Location = New System.Drawing.Point(275, 54)
        Me.lblLaisuat.Name = "lblLaisuat"
        Me.lblLaisuat.Size = New System.Drawing.Size(79, 17)
        Me.lblLaisuat.TabIndex = 6
        Me.lblLaisuat.Text = "Lãi suất (%):"
        '
        'txtLaisuat
        '
        Me.txtLaisuat.Location = New System.Drawing.Point(365, 50)
        Me.txtLaisuat.Name = "txtLaisuat"
        Me.txtLaisuat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaisuat.Properties.Appearance.Options.UseFont = True
        Me.txtLaisuat.Properties.AppearanceFocused.BackColor = System.Drawing.Color.LightGreen
        Me.txtLaisuat.Properties.AppearanceFocused.Options.UseBackColor = True
        Me.txtLaisuat.Properties.Mask.EditMask = "n0"
        Me.txtLaisuat.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLaisuat.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtLaisuat.Size = New System.Drawing.Size(92, 24)
        Me.txtLaisuat.TabIndex = 7
        '
        'cmdXem
        '
        Me.cmdXem.AutoSize = True
        Me.cmdXem.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdXem.Location = New System.Drawing.Point(475, 48)
        Me.cmdXem.Name = "cmdXem"
        Me.cmdXem.Size = New System.Drawing.Size(114, 31)
        Me.cmdXem.TabIndex = 8
        Me.cmdXem.Text = "Chấp nhận"
        Me.cmdXem.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.AutoSize = True
        Me.cmdThoat.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThoat.Location = New System.Drawing.Point(591, 48)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(79, 31)
        Me.cmdThoat.TabIndex = 9
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'gv1
        '
        Me.gv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gv1.Location = New System.Drawing.Point(0, 92)
        Me.gv1.MainView = Me.GridView1
        Me.gv1.Name = "gv1"
        Me.gv1.Size = New System.Drawing.Size(1134, 506)
        Me.gv1.TabIndex = 10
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
        'frmTamtinhLai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 598)
        Me.Controls.Add(Me.gv1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTamtinhLai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tạm tính lãi"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtMakhT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenKHT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgay.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLaisuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblKhachHangT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMakhT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenKHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNgay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblLaisuat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLaisuat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
