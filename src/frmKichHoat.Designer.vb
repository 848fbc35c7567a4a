<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKichHoat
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
        Me.lblMamay = New System.Windows.Forms.Label()
        Me.txtMamay = New System.Windows.Forms.TextBox()
        Me.lblTinhtrang = New System.Windows.Forms.Label()
        Me.lblLoibanquyen = New System.Windows.Forms.Label()
        Me.lblKhachhang = New System.Windows.Forms.Label()
        Me.lblTenkh = New System.Windows.Forms.Label()
        Me.lblDiachi = New System.Windows.Forms.Label()
        Me.lblDiachikh = New System.Windows.Forms.Label()
        Me.lblDienthoai = New System.Windows.Forms.Label()
        Me.lblDienthoaikh = New System.Windows.Forms.Label()
        Me.cmdKichhoat = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMamay
        '
        Me.lblMamay.AutoSize = True
        Me.lblMamay.Location = New System.Drawing.Point(12, 15)
        Me.lblMamay.Name = "lblMamay"
        Me.lblMamay.TabIndex = 0
        Me.lblMamay.Text = "Mã máy:"
        '
        'txtMamay
        '
        Me.txtMamay.Location = New System.Drawing.Point(100, 12)
        Me.txtMamay.Name = "txtMamay"
        Me.txtMamay.ReadOnly = True
        Me.txtMamay.Size = New System.Drawing.Size(280, 20)
        Me.txtMamay.TabIndex = 1
        '
        'lblTinhtrang
        '
        Me.lblTinhtrang.AutoSize = True
        Me.lblTinhtrang.Location = New System.Drawing.Point(12, 41)
        Me.lblTinhtrang.Name = "lblTinhtrang"
        Me.lblTinhtrang.TabIndex = 2
        Me.lblTinhtrang.Text = "Tình trạng:"
        '
        'lblLoibanquyen
        '
        Me.lblLoibanquyen.AutoSize = True
        Me.lblLoibanquyen.Location = New System.Drawing.Point(100, 41)
        Me.lblLoibanquyen.Name = "lblLoibanquyen"
        Me.lblLoibanquyen.TabIndex = 3
        '
        'lblKhachhang
        '
        Me.lblKhachhang.AutoSize = True
        Me.lblKhachhang.Location = New System.Drawing.Point(12, 67)
        Me.lblKhachhang.Name = "lblKhachhang"
        Me.lblKhachhang.TabIndex = 4
        Me.lblKhachhang.Text = "Khách hàng:"
        '
        'lblTenkh
        '
        Me.lblTenkh.AutoSize = True
        Me.lblTenkh.Location = New System.Drawing.Point(100, 67)
        Me.lblTenkh.Name = "lblTenkh"
        Me.lblTenkh.TabIndex = 5
        '
        'lblDiachi
        '
        Me.lblDiachi.AutoSize = True
        Me.lblDiachi.Location = New System.Drawing.Point(12, 93)
        Me.lblDiachi.Name = "lblDiachi"
        Me.lblDiachi.TabIndex = 6
        Me.lblDiachi.Text = "Địa chỉ:"
        '
        'lblDiachikh
        '
        Me.lblDiachikh.AutoSize = True
        Me.lblDiachikh.Location = New System.Drawing.Point(100, 93)
        Me.lblDiachikh.Name = "lblDiachikh"
        Me.lblDiachikh.TabIndex = 7
        '
        'lblDienthoai
        '
        Me.lblDienthoai.AutoSize = True
        Me.lblDienthoai.Location = New System.Drawing.Point(12, 119)
        Me.lblDienthoai.Name = "lblDienthoai"
        Me.lblDienthoai.TabIndex = 8
        Me.lblDienthoai.Text = "Điện thoại:"
        '
        'lblDienthoaikh
        '
        Me.lblDienthoaikh.AutoSize = True
        Me.lblDienthoaikh.Location = New System.Drawing.Point(100, 119)
        Me.lblDienthoaikh.Name = "lblDienthoaikh"
        Me.lblDienthoaikh.TabIndex = 9
        '
        'cmdKichhoat
        '
        Me.cmdKichhoat.Location = New System.Drawing.Point(214, 146)
        Me.cmdKichhoat.Name = "cmdKichhoat"
        Me.cmdKichhoat.Size = New System.Drawing.Size(80, 28)
        Me.cmdKichhoat.TabIndex = 10
        Me.cmdKichhoat.Text = "Kích hoạt"
        Me.cmdKichhoat.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.Location = New System.Drawing.Point(300, 146)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(80, 28)
        Me.cmdThoat.TabIndex = 11
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'frmKichHoat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdThoat
        Me.ClientSize = New System.Drawing.Size(394, 186)
        Me.Controls.Add(Me.lblMamay)
        Me.Controls.Add(Me.txtMamay)
        Me.Controls.Add(Me.lblTinhtrang)
        Me.Controls.Add(Me.lblLoibanquyen)
        Me.Controls.Add(Me.lblKhachhang)
        Me.Controls.Add(Me.lblTenkh)
        Me.Controls.Add(Me.lblDiachi)
        Me.Controls.Add(Me.lblDiachikh)
        Me.Controls.Add(Me.lblDienthoai)
        Me.Controls.Add(Me.lblDienthoaikh)
        Me.Controls.Add(Me.cmdKichhoat)
        Me.Controls.Add(Me.cmdThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKichHoat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kích hoạt bản quyền"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMamay As System.Windows.Forms.Label
    Friend WithEvents txtMamay As System.Windows.Forms.TextBox
    Friend WithEvents lblTinhtrang As System.Windows.Forms.Label
    Friend WithEvents lblLoibanquyen As System.Windows.Forms.Label
    Friend WithEvents lblKhachhang As System.Windows.Forms.Label
    Friend WithEvents lblTenkh As System.Windows.Forms.Label
    Friend WithEvents lblDiachi As System.Windows.Forms.Label
    Friend WithEvents lblDiachikh As System.Windows.Forms.Label
    Friend WithEvents lblDienthoai As System.Windows.Forms.Label
    Friend WithEvents lblDienthoaikh As System.Windows.Forms.Label
    Friend WithEvents cmdKichhoat As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
