<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCauHinhKetNoi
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
        Me.lblServer = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.lblTaikhoan = New System.Windows.Forms.Label()
        Me.txtTaikhoan = New System.Windows.Forms.TextBox()
        Me.lblMatkhau = New System.Windows.Forms.Label()
        Me.txtMatkhau = New System.Windows.Forms.TextBox()
        Me.cmdLuu = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.Location = New System.Drawing.Point(12, 15)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.TabIndex = 0
        Me.lblServer.Text = "Máy chủ:"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(110, 12)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(220, 20)
        Me.txtServer.TabIndex = 1
        '
        'lblDatabase
        '
        Me.lblDatabase.AutoSize = True
        Me.lblDatabase.Location = New System.Drawing.Point(12, 41)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.TabIndex = 2
        Me.lblDatabase.Text = "Cơ sở dữ liệu:"
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(110, 38)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(220, 20)
        Me.txtDatabase.TabIndex = 3
        '
        'lblTaikhoan
        '
        Me.lblTaikhoan.AutoSize = True
        Me.lblTaikhoan.Location = New System.Drawing.Point(12, 67)
        Me.lblTaikhoan.Name = "lblTaikhoan"
        Me.lblTaikhoan.TabIndex = 4
        Me.lblTaikhoan.Text = "Tài khoản:"
        '
        'txtTaikhoan
        '
        Me.txtTaikhoan.Location = New System.Drawing.Point(110, 64)
        Me.txtTaikhoan.Name = "txtTaikhoan"
        Me.txtTaikhoan.Size = New System.Drawing.Size(220, 20)
        Me.txtTaikhoan.TabIndex = 5
        '
        'lblMatkhau
        '
        Me.lblMatkhau.AutoSize = True
        Me.lblMatkhau.Location = New System.Drawing.Point(12, 93)
        Me.lblMatkhau.Name = "lblMatkhau"
        Me.lblMatkhau.TabIndex = 6
        Me.lblMatkhau.Text = "Mật khẩu:"
        '
        'txtMatkhau
        '
        Me.txtMatkhau.Location = New System.Drawing.Point(110, 90)
        Me.txtMatkhau.Name = "txtMatkhau"
        Me.txtMatkhau.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMatkhau.Size = New System.Drawing.Size(220, 20)
        Me.txtMatkhau.TabIndex = 7
        '
        'cmdLuu
        '
        Me.cmdLuu.Location = New System.Drawing.Point(164, 122)
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.Size = New System.Drawing.Size(80, 28)
        Me.cmdLuu.TabIndex = 8
        Me.cmdLuu.Text = "Lưu"
        Me.cmdLuu.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.Location = New System.Drawing.Point(250, 122)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(80, 28)
        Me.cmdThoat.TabIndex = 9
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'frmCauHinhKetNoi
        '
        Me.AcceptButton = Me.cmdLuu
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdThoat
        Me.ClientSize = New System.Drawing.Size(344, 162)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.txtDatabase)
        Me.Controls.Add(Me.lblTaikhoan)
        Me.Controls.Add(Me.txtTaikhoan)
        Me.Controls.Add(Me.lblMatkhau)
        Me.Controls.Add(Me.txtMatkhau)
        Me.Controls.Add(Me.cmdLuu)
        Me.Controls.Add(Me.cmdThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCauHinhKetNoi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cấu hình kết nối dữ liệu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents lblTaikhoan As System.Windows.Forms.Label
    Friend WithEvents txtTaikhoan As System.Windows.Forms.TextBox
    Friend WithEvents lblMatkhau As System.Windows.Forms.Label
    Friend WithEvents txtMatkhau As System.Windows.Forms.TextBox
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
