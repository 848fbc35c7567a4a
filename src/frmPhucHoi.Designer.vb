<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhucHoi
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
        Me.lblPhuchoi = New System.Windows.Forms.Label()
        Me.pathPhuchoi = New DevExpress.XtraEditors.ButtonEdit()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cmdPhuchoi = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        CType(Me.pathPhuchoi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPhuchoi
        '
        Me.lblPhuchoi.AutoSize = True
        Me.lblPhuchoi.Location = New System.Drawing.Point(12, 15)
        Me.lblPhuchoi.Name = "lblPhuchoi"
        Me.lblPhuchoi.TabIndex = 0
        Me.lblPhuchoi.Text = "Tệp sao lưu:"
        '
        'pathPhuchoi
        '
        Me.pathPhuchoi.Location = New System.Drawing.Point(110, 12)
        Me.pathPhuchoi.Name = "pathPhuchoi"
        Me.pathPhuchoi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.pathPhuchoi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathPhuchoi.Size = New System.Drawing.Size(320, 20)
        Me.pathPhuchoi.TabIndex = 1
        '
        'cmdPhuchoi
        '
        Me.cmdPhuchoi.Location = New System.Drawing.Point(264, 44)
        Me.cmdPhuchoi.Name = "cmdPhuchoi"
        Me.cmdPhuchoi.Size = New System.Drawing.Size(80, 28)
        Me.cmdPhuchoi.TabIndex = 2
        Me.cmdPhuchoi.Text = "Phục hồi"
        Me.cmdPhuchoi.UseVisualStyleBackColor = True
        '
        'cmdThoat
        '
        Me.cmdThoat.Location = New System.Drawing.Point(350, 44)
        Me.cmdThoat.Name = "cmdThoat"
        Me.cmdThoat.Size = New System.Drawing.Size(80, 28)
        Me.cmdThoat.TabIndex = 3
        Me.cmdThoat.Text = "Thoát"
        Me.cmdThoat.UseVisualStyleBackColor = True
        '
        'frmPhucHoi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdThoat
        Me.ClientSize = New System.Drawing.Size(444, 84)
        Me.Controls.Add(Me.lblPhuchoi)
        Me.Controls.Add(Me.pathPhuchoi)
        Me.Controls.Add(Me.cmdPhuchoi)
        Me.Controls.Add(Me.cmdThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPhucHoi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phục hồi dữ liệu"
        CType(Me.pathPhuchoi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPhuchoi As System.Windows.Forms.Label
    Friend WithEvents pathPhuchoi As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdPhuchoi As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
