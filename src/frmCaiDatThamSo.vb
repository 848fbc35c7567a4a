' Implements a settings form for the unit's details, bank details, background and logo image
' paths, display and report fonts, and backup folder, all kept in shared ts_ values. On load,
' SetFont applies the stored display font and LoadDulieu copies the ts_ values into the editors.
' The browse buttons and font dialogs only write into the editors. cmdCapnhat_Click validates the
' three required fields and copies the editors back into the ts_ values. It then rebuilds the
' fonts, writes tbl_confighethong, logs to tbl_nhatky, refreshes frmMain and closes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Public Class frmCaiDatThamSo

    Dim number As Boolean
    Dim strcapnhatcu As String
    ''' <summary>
    ''' Holds the log text that cmdCapnhat_Click builds from the ts_ values read before the editors
    ''' are copied over them, so it records the settings as they were before the update.
    ''' </summary>
    Dim strcapnhatmoi As String

    ''' <summary>
    ''' Applies ts_myFont to every label, editor and button, but only when a font name is stored;
    ''' otherwise the designer fonts stay.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> vbNullString Then
            Me.Font = ts_myFont
            lblTenDV.Font = ts_myFont
            lblDiachiDV.Font = ts_myFont
            lblDienthoaiDV.Font = ts_myFont
            lblDiadanh.Font = ts_myFont

            lblMST.Font = ts_myFont
            lblSoTK.Font = ts_myFont
            lblChuTK.Font = ts_myFont
            lblNganhang.Font = ts_myFont

            lblHinhnen.Font = ts_myFont
            lblFontHT.Font = ts_myFont
            lblChuHT.Font = ts_myFont
            lblFontRP.Font = ts_myFont
            lblChuRP.Font = ts_myFont
            lblHinhLogo.Font = ts_myFont

            txtTenDV.Font = ts_myFont
            txtDiachi.Font = ts_myFont
            txtDienthoai.Font = ts_myFont
            txtDiadanh.Font = ts_myFont
            txtMST.Font = ts_myFont
            txtSoTK.Font = ts_myFont
            txtChuTK.Font = ts_myFont
            txtNganhang.Font = ts_myFont

            pathHinhnen.Font = ts_myFont
            btFontHT.Font = ts_myFont
            txtCochuHT.Font = ts_myFont

            btFontRP.Font = ts_myFont
            txtCochuRP.Font = ts_myFont

            pathHinhlogo.Font = ts_myFont
            pathSaoluu.Font = ts_myFont

            cmdCapnhat.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
        ' Runs whether or not a font was applied, so the exit button always sits directly to the
        ' right of the update button.
        cmdThoat.Left = cmdCapnhat.Left + cmdCapnhat.Width
    End Sub

    ''' <summary>
    ''' Fills each editor from its shared ts_ value. The load handler calls it after SetFont.
    ''' </summary>
    Private Sub LoadDulieu()
        txtTenDV.Text = ts_tendonvi
        txtDiachi.Text = ts_diachidonvi
        txtDienthoai.Text = ts_dienthoaidv
        txtDiadanh.Text = ts_diadanh
        txtMST.Text = ts_mstdv
        txtSoTK.Text = ts_stkdv
        txtChuTK.Text = ts_chutk
        txtNganhang.Text = ts_tennganhang
        pathHinhnen.Text = ts_pathbackground
        btFontHT.Text = ts_fontName
        txtCochuHT.Text = ts_fontsize
        btFontRP.Text = ts_fontNamerp
        txtCochuRP.Text = ts_fontsizerp
        pathHinhlogo.Text = ts_pathlogo
        pathSaoluu.Text = ts_pathsaoluu
    End Sub

    ''' <summary>
    ''' Returns True when a required field is blank, meaning the caller must stop. Only the unit
    ''' name, address and phone are checked, in that order. Only the first blank one is reported and
    ''' given focus, so a form with both name and phone empty reports the name only.
    ''' </summary>
    Public Function kiemtratextRong() As Boolean
        If txtTenDV.Text = "" Then
            MsgBox("Vui lòng nhập tên đơn vị")
            txtTenDV.Focus()
            Return True
        ElseIf txtDiachi.Text = "" Then
            MsgBox("Vui lòng nhập địa chỉ đơn vị")
            txtDiachi.Focus()
            Return True
        ElseIf txtDienthoai.Text = "" Then
            MsgBox("Vui lòng nhập điện thoại liên hệ")
            txtDienthoai.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the current time as MM/dd/yyyy HH:mm:ss by padding each part below 10 with a leading
    ''' zero. For example, day 5, month 3, hour 9, minute 7 and second 3 give "03/05/&lt;year&gt;
    ''' 09:07:03".
    ''' </summary>
    Public Function ngaythaotac() As String
        Dim time As String
        Dim month As String
        Dim day As String
        If DateTime.Now.Day < 10 Then
            day = "0" & DateTime.Now.Day
        Else
            day = DateTime.Now.Day
        End If
        If DateTime.Now.Month < 10 Then
            month = "0" & DateTime.Now.Month
        Else
            month = DateTime.Now.Month
        End If
        time = month & "/" & day & "/" & DateTime.Now.Year
        If DateTime.Now.Hour < 10 Then
            time = time & " 0" & DateTime.Now.Hour
        Else
            time = time & " " & DateTime.Now.Hour
        End If
        If DateTime.Now.Minute < 10 Then
            time = time & ":0" & DateTime.Now.Minute
        Else
            time = time & ":" & DateTime.Now.Minute
        End If
        If DateTime.Now.Second < 10 Then
            time = time & ":0" & DateTime.Now.Second
        Else
            time = time & ":" & DateTime.Now.Second
        End If
        Return time
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text stays inside the N'...' literals built below. For
    ''' example, O'Hara becomes O''Hara.
    ''' </summary>
    Private Function chuoiSQL(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Steps run in a fixed order: validate, snapshot the old values, copy the editors into the ts_
    ''' values, rebuild fonts, write the config row, log, then refresh frmMain. The SQL strings read
    ''' the ts_ values, so they must be assigned first.
    ''' </summary>
    Private Sub cmdCapnhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapnhat.Click
        If kiemtratextRong() = True Then Exit Sub
        'Chuyen tu form to class
        Dim obj As New ClassKetnoi
        Dim strsql As String
        Dim rd As SqlDataReader
        strcapnhatmoi = "Tên đơn vị: " & ts_tendonvi & "; " & _
                        "Địa chỉ: " & ts_diachidonvi & "; " & _
                        "Điện thoại: " & ts_dienthoaidv & "; " & _
                        "Địa danh: " & ts_diadanh & "; " & _
                        "MST: " & ts_mstdv & "; " & _
                        "STK: " & ts_stkdv & "; " & _
                        "Chủ tài khoản: " & ts_chutk & "; " & _
                        "Tên ngân hàng: " & ts_tennganhang & "; " & _
                        "Hình nền: " & ts_pathbackground & "; " & _
                        "Fontname: " & ts_fontName & "; " & _
                        "Fontsize: " & ts_fontsize & "; " & _
                        "Fontnamerp: " & ts_fontNamerp & "; " & _
                        "Fontsizerp: " & ts_fontsizerp & "; " & _
                        "Logo: " & ts_pathlogo & "; " & _
                        "Đường dẫn sao lưu: " & ts_pathsaoluu
        ts_tendonvi = txtTenDV.Text
        ts_diachidonvi = txtDiachi.Text
        ts_dienthoaidv = txtDienthoai.Text
        ts_diadanh = txtDiadanh.Text
        ts_mstdv = txtMST.Text
        ts_stkdv = txtSoTK.Text
        ts_chutk = txtChuTK.Text
        ts_tennganhang = txtNganhang.Text
        ts_pathbackground = pathHinhnen.Text
        ts_fontName = btFontHT.Text
        ts_fontsize = txtCochuHT.Text
        ' A Font is built only when a name was chosen; with an empty name the previous ts_myFont
        ' object is kept. The size text is converted to a number implicitly.
        If ts_fontName <> "" Then
            ts_myFont = New Font(ts_fontName, ts_fontsize, FontStyle.Regular)
        End If
        ts_fontNamerp = btFontRP.Text
        ts_fontsizerp = txtCochuRP.EditValue
        ' The report font follows the same rule, but its size comes from EditValue rather than
        ' Text.
        If ts_fontNamerp <> "" Then
            ts_myFontrp = New Font(ts_fontNamerp, ts_fontsizerp, FontStyle.Regular)
        End If
        ts_pathlogo = pathHinhlogo.Text
        ts_pathsaoluu = pathSaoluu.Text

        ' Any row in the table decides between update and insert, so the table is treated as
        ' holding one settings row.
        strsql = "select * from tbl_confighethong"
        rd = obj.ExeCuteReader(strsql)
        ' The reader is closed in both branches before the write command is sent.
        If rd.Read = True Then
            rd.Close()
            ' This update has no WHERE clause, so it applies to every row in the table. The two
            ' font sizes go in unquoted, so their text must read as numbers.
            strsql = "update tbl_confighethong set tendv=N'" & chuoiSQL(ts_tendonvi) & "',diachidv=N'" & chuoiSQL(ts_diachidonvi) & "',dienthoaidv=N'" & _
                    chuoiSQL(ts_dienthoaidv) & "',diadanh=N'" & chuoiSQL(ts_diadanh) & "',mstdv=N'" & chuoiSQL(ts_mstdv) & "',stkdv=N'" & chuoiSQL(ts_stkdv) & "', chutk=N'" & chuoiSQL(ts_chutk) & "',tennganhang=N'" & _
                    chuoiSQL(ts_tennganhang) & "',duongdanhinhnen=N'" & chuoiSQL(ts_pathbackground) & "',fontname=N'" & chuoiSQL(ts_fontName) & "',fontsize=" & ts_fontsize & ",fontnamerp=N'" & chuoiSQL(ts_fontNamerp) & "',fontsizerp=" & _
                    ts_fontsizerp & ",logo=N'" & chuoiSQL(ts_pathlogo) & "',pathsaoluu=N'" & chuoiSQL(ts_pathsaoluu) & "'"
        Else
            rd.Close()
            ' This insert lists no columns, so the values must follow the table's column order
            ' exactly: fifteen values, with the two sizes unquoted.
            strsql = "insert into tbl_confighethong values(N'" & chuoiSQL(ts_tendonvi) & "',N'" & chuoiSQL(ts_diachidonvi) & "',N'" & _
                    chuoiSQL(ts_dienthoaidv) & "',N'" & chuoiSQL(ts_diadanh) & "',N'" & chuoiSQL(ts_mstdv) & "',N'" & chuoiSQL(ts_stkdv) & "',N'" & chuoiSQL(ts_chutk) & "',N'" & chuoiSQL(ts_tennganhang) & "',N'" & _
                    chuoiSQL(ts_pathbackground) & "',N'" & chuoiSQL(ts_fontName) & "'," & ts_fontsize & ",N'" & chuoiSQL(ts_fontNamerp) & "'," & _
                    ts_fontsizerp & ",N'" & chuoiSQL(ts_pathlogo) & "',N'" & chuoiSQL(ts_pathsaoluu) & "')"
        End If
        obj.ExeCuteNonquery(strsql)
        ' The log row stores the timestamp from ngaythaotac, a fixed action label and the
        ' pre-update snapshot.
        strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'" & "Cập nhật tham số hệ thống" & "',N'" & _
                chuoiSQL(strcapnhatmoi) & "')"
        obj.ExeCuteNonquery(strsql)
        ' The main form's caption and fonts are refreshed right away, so the new unit name and
        ' font appear without a restart.
        frmMain.barTenDonvi.Caption = "Cấp cho: " & ts_tendonvi
        SetFont()
        frmMain.setFont()
        MsgBox("Tham số đã được cập nhật xong")
        Me.Close()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub frmCaiDatThamSo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCaiDatThamSo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        LoadDulieu()
    End Sub

    ''' <summary>
    ''' The background picker accepts only .jpg files. Cancelling leaves the path unchanged.
    ''' </summary>
    Private Sub pathHinhnen_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathHinhnen.ButtonClick
        OpenFileDialog1.Filter = "JPeg Image|*.jpg"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathHinhnen.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' FontDialog1 is seeded with the stored display font only when a name exists; otherwise it
    ''' opens with whatever font it last held. Both font buttons share this dialog.
    ''' </summary>
    Private Sub btFontHT_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btFontHT.ButtonClick
        If ts_fontName <> vbNullString Then
            FontDialog1.Font = ts_myFont
        End If
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            btFontHT.Text = FontDialog1.Font.Name
            ' Val turns the chosen size into a number, and it is written back as text for the size
            ' editor.
            txtCochuHT.Text = Val(FontDialog1.Font.Size)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the display font, but it seeds from and writes to the report font editors.
    ''' </summary>
    Private Sub btFontRP_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btFontRP.ButtonClick
        If ts_fontNamerp <> vbNullString Then
            FontDialog1.Font = ts_myFontrp
        End If
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            btFontRP.Text = FontDialog1.Font.Name
            txtCochuRP.Text = Val(FontDialog1.Font.Size)
        End If
    End Sub

    Private Sub pathHinhlogo_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathHinhlogo.ButtonClick
        ' The logo picker accepts PNG, BMP, JPG and GIF files.
        OpenFileDialog1.Filter = "Image Files(*.PNG;*.BMP;*.JPG;*.GIF)|*.PNG;*.BMP;*.JPG;*.GIF"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathHinhlogo.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub pathSaoluu_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles pathSaoluu.ButtonClick
        ' Stores the chosen backup folder. Cancelling keeps the existing path.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            pathSaoluu.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Enter here moves focus straight to the address box. The handlers below send a Tab instead,
    ''' so focus follows the form's tab order.
    ''' </summary>
    Private Sub txtTenDV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTenDV.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDiachi.Focus()
        End If
    End Sub

    Private Sub txtDiachi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiachi.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtDienthoai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDienthoai.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtDiadanh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiadanh.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtMST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMST.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtSoTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSoTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtChuTK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtChuTK.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub txtNganhang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNganhang.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub pathHinhnen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pathHinhnen.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    ''' <summary>
    ''' Enter on the display font jumps directly to the report font, so txtCochuHT is skipped.
    ''' </summary>
    Private Sub btFontHT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btFontHT.KeyDown
        If e.KeyCode = Keys.Enter Then
            btFontRP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From the report font onward, Enter again sends a Tab, so these editors follow the tab order
    ''' through to the backup folder.
    ''' </summary>
    Private Sub btFontRP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btFontRP.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub pathHinhlogo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pathHinhlogo.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub pathSaoluu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pathSaoluu.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(vbTab)
        End If
    End Sub

End Class
