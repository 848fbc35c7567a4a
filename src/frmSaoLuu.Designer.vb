<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaoLuu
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
        Me.lblSaoluu = New System.Windows.Forms.Label()
        Me.pathSaoluu = New DevExpress.XtraEditors.ButtonEdit()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdSaoluu = New System.Windows.Forms.Button()
        Me.cmdThoat = New System.Windows.Forms.Button()
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSaoluu
        '
        Me.lblSaoluu.AutoSize = True
        Me.lblSaoluu.Location = New System.Drawing.Point(12, 15)
        Me.lblSaoluu.Name = "lblSaoluu"
        Me.lblSaoluu.TabIndex = 0
        Me.lblSaoluu.Text = "Thư mục sao lưu:"
        '
        'pathSaoluu
        '
        Me.pathSaoluu.Location = New System.Drawing.Point(110, 12)
        Me.pathSaoluu.Name = "pathSaoluu"
        Me.pathSaoluu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.pathSaoluu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.pathSaoluu.Size = New System.Drawing.Size(320, 20)
        Me.pathSaoluu.TabIndex = 1
        '
        'cmdSaoluu
        '
        Me.cmdSaoluu.Location = New System.Drawing.Point(264, 44)
        Me.cmdSaoluu.Name = "cmdSaoluu"
        Me.cmdSaoluu.Size = New System.Drawing.Size(80, 28)
        Me.cmdSaoluu.TabIndex = 2
        Me.cmdSaoluu.Text = "Sao lưu"
        Me.cmdSaoluu.UseVisualStyleBackColor = True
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
        'frmSaoLuu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdThoat
        Me.ClientSize = New System.Drawing.Size(444, 84)
        Me.Controls.Add(Me.lblSaoluu)
        Me.Controls.Add(Me.pathSaoluu)
        Me.Controls.Add(Me.cmdSaoluu)
        Me.Controls.Add(Me.cmdThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaoLuu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sao lưu dữ liệu"
        CType(Me.pathSaoluu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSaoluu As System.Windows.Forms.Label
    Friend WithEvents pathSaoluu As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdSaoluu As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
End Class
