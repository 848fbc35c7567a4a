' The application's main window: on load it checks the stored database connection, then checks the
' licence record kept in the current user's registry, then loads configuration and shows the
' licence type and remaining days in the status bar. These three steps share module-level state:
' connection fields, licence flags banquyen, loibanquyen and hetbanquyen, loaibq and songaysdpm.
' Each step reads what the earlier ones wrote, so their order in frmMain_Load matters. Exit paths
' offer a SQL Server BACKUP DATABASE to ts_pathsaoluu through query, and menu items open other
' forms modally. A splash form frmFlash, captioned through nhanflash, is shown and closed around
' each slow step, with Application.DoEvents letting it paint before the blocking work.
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Color

Public Class frmMain
#Region "Load font & background"
    ''' <summary>
    ''' Applies ts_myFont to the form and to all four appearance states of the listed bars, popup
    ''' menus and bar items, makes the form an MDI container and loads the background image. It is
    ''' called from Khoidong right after kn.LoadConfig, so the ts_ configuration fields it reads
    ''' should be filled by then.
    ''' </summary>
    Public Sub setFont()
        nhanflash = "Set font hệ thống..."
        frmFlash.Show()
        Application.DoEvents()
        ' When ts_fontName is empty, no font is applied at all and every control keeps its
        ' designer font; ts_myFont is not read in that case.
        If ts_fontName <> "" Then 'TH lỗi khi lần đầu chạy phần mềm
            Me.Font = ts_myFont
            Bar3.BarAppearance.Disabled.Font = ts_myFont
            Bar3.BarAppearance.Hovered.Font = ts_myFont
            Bar3.BarAppearance.Normal.Font = ts_myFont
            Bar3.BarAppearance.Pressed.Font = ts_myFont

            Bar2.BarAppearance.Disabled.Font = ts_myFont
            Bar2.BarAppearance.Hovered.Font = ts_myFont
            Bar2.BarAppearance.Normal.Font = ts_myFont
            Bar2.BarAppearance.Pressed.Font = ts_myFont

            popHethong.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            popHethong.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            popHethong.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            popHethong.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            popDanhmuc.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            popDanhmuc.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            popDanhmuc.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            popDanhmuc.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            popBanhang.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            popBanhang.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            popBanhang.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            popBanhang.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            popTienhoi.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            popTienhoi.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            popTienhoi.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            popTienhoi.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            popThongke.MenuAppearance.AppearanceMenu.Disabled.Font = ts_myFont
            popThongke.MenuAppearance.AppearanceMenu.Hovered.Font = ts_myFont
            popThongke.MenuAppearance.AppearanceMenu.Normal.Font = ts_myFont
            popThongke.MenuAppearance.AppearanceMenu.Pressed.Font = ts_myFont

            barHethong.ItemAppearance.Disabled.Font = ts_myFont
            barHethong.ItemAppearance.Hovered.Font = ts_myFont
            barHethong.ItemAppearance.Normal.Font = ts_myFont
            barHethong.ItemAppearance.Pressed.Font = ts_myFont

            barDanhmuc.ItemAppearance.Disabled.Font = ts_myFont
            barDanhmuc.ItemAppearance.Hovered.Font = ts_myFont
            barDanhmuc.ItemAppearance.Normal.Font = ts_myFont
            barDanhmuc.ItemAppearance.Pressed.Font = ts_myFont

            barBanhang.ItemAppearance.Disabled.Font = ts_myFont
            barBanhang.ItemAppearance.Hovered.Font = ts_myFont
            barBanhang.ItemAppearance.Normal.Font = ts_myFont
            barBanhang.ItemAppearance.Pressed.Font = ts_myFont

            barTienhoi.ItemAppearance.Disabled.Font = ts_myFont
            barTienhoi.ItemAppearance.Hovered.Font = ts_myFont
            barTienhoi.ItemAppearance.Normal.Font = ts_myFont
            barTienhoi.ItemAppearance.Pressed.Font = ts_myFont

            barThongke.ItemAppearance.Disabled.Font = ts_myFont
            barThongke.ItemAppearance.Hovered.Font = ts_myFont
            barThongke.ItemAppearance.Normal.Font = ts_myFont
            barThongke.ItemAppearance.Pressed.Font = ts_myFont

            barThoat.ItemAppearance.Disabled.Font = ts_myFont
            barThoat.ItemAppearance.Hovered.Font = ts_myFont
            barThoat.ItemAppearance.Normal.Font = ts_myFont
            barThoat.ItemAppearance.Pressed.Font = ts_myFont

        End If
        ' Set on every call, independent of whether a font was configured.
        Me.IsMdiContainer = True
        ' The background is set only when the configured file exists, so an empty or stale path
        ' leaves the form plain. Image.FromFile keeps the file open while the image is in use.
        If IO.File.Exists(ts_pathbackground) Then
            Me.BackgroundImage = Image.FromFile(ts_pathbackground)
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region
    ''' <summary>
    ''' Opens the address in the default browser through the shell.
    ''' </summary>
    Private Sub barLogo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barLogo.ItemClick
        Process.Start("http://www.vendor.example/")
    End Sub

    ''' <summary>
    ''' YesNoCancel prompt: Yes backs up then ends the process, No ends at once, Cancel returns to
    ''' the program. End stops the process without raising FormClosing, so the prompt in
    ''' frmMain_FormClosing does not appear a second time.
    ''' </summary>
    Private Sub barThoat_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barThoat.ItemClick
        ' MessageBox.Show returns a DialogResult, but Yes, No and Cancel have the same numeric
        ' values as in MsgBoxResult, so the comparisons below match as intended.
        Dim mes As MsgBoxResult = MessageBox.Show("Thoát khỏi chương trình. Anh (chị) muốn sao lưu dữ liệu không? (Y/N)", "Thông báo", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If mes = MsgBoxResult.Yes Then
            nhanflash = "Đang sao lưu..."
            frmFlash.Show()
            Application.DoEvents()
            Dim fso As Object
            Dim str As String
            ' FolderExists is called late-bound on the COM object and tests the path on this
            ' machine. The BACKUP path below is resolved by the SQL Server service, so both must
            ' see the same folder for the file to be written.
            fso = CreateObject("Scripting.FileSystemObject")
            If fso.folderexists(ts_pathsaoluu) = False Then
                MsgBox("Không tìm thấy đường dẫn sao lưu dữ liệu")
            Else
                ' The file name is hour-minute-second-day-month-year. For example, a backup at
                ' 14:05:09 gets a name beginning 14-05-09-, so two backups in the same second
                ' would share a name.
                str = Trim(Format(Date.Now, "HH-mm-ss-dd-MM-yyyy"))
                ' Escapes the database name for its bracketed identifier by doubling ] (a]b
                ' becomes [a]]b]), and escapes the folder by doubling single quotes, so both stay
                ' inside their literals.
                query("backup database [" & Replace(databasename, "]", "]]") & "] to disk='" & Replace(ts_pathsaoluu, "'", "''") & "\" & str & ".bak'")
            End If
            frmFlash.Close()
            Application.DoEvents()
            End
        ElseIf mes = MsgBoxResult.No Then
            End
        End If
    End Sub
    ''' <summary>
    ''' Runs one statement, in practice a BACKUP, on its own connection built from the shared
    ''' credentials. On success it records a row in tbl_nhatky through ClassKetnoi. Any exception
    ''' from either step closes the splash and shows the message, and the log row is written only
    ''' after the statement succeeds.
    ''' </summary>
    Private Sub query(ByVal que As String)
        Try
            nhanflash = "Đang sao lưu dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()
            ' The connection string names no database, so the statement runs in the login's
            ' default database. The BACKUP text itself names the database to save. Using closes
            ' the connection even when ExecuteNonQuery throws.
            Using concon As New SqlClient.SqlConnection("Server=" & servername & ";" & "Database='';User Id=" & taikhoankn & ";Password=" & matkhaukn)
                concon.Open()
                Dim cmdx As New SqlClient.SqlCommand(que, concon)
                cmdx.ExecuteNonQuery()
            End Using
            Dim kn As New ClassKetnoi
            ' The insert has no column list, so tbl_nhatky must take exactly three values in this
            ' order: timestamp, description and backup folder.
            Dim chuoinhatky As String = "insert into tbl_nhatky values('" & DateAndTime.Now.ToString("MM/dd/yyyy HH:mm:ss") & "',N'Sao lưu dữ liệu mặc định',N'" & Replace(ts_pathsaoluu, "'", "''") & "')"
            kn.ExeCuteNonquery(chuoinhatky)
            frmFlash.Close()
            Application.DoEvents()
        Catch ex As Exception
            frmFlash.Close()
            Application.DoEvents()
            MsgBox("Lỗi trong quá trình sao lưu dữ liệu: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Handles closing by any other route, such as the window's close box. When dongformlogin is
    ''' True the prompt is skipped and the form simply closes. Here No lets the close continue
    ''' normally instead of calling End, Yes backs up and then lets it continue, and Cancel keeps
    ''' the program open through e.Cancel.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If dongformlogin = False Then
            Dim mes As MsgBoxResult = MessageBox.Show("Thoát khỏi chương trình. Anh (chị) muốn sao lưu dữ liệu không? (Y/N)", "Thông báo", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If mes = MsgBoxResult.Yes Then
                nhanflash = "Đang sao lưu..."
                frmFlash.Show()
                Application.DoEvents()
                Dim fso As Object
                Dim str As String
                fso = CreateObject("Scripting.FileSystemObject")
                If fso.folderexists(ts_pathsaoluu) = False Then
                    MsgBox("Không tìm thấy đường dẫn sao lưu dữ liệu")
                Else
                    str = Trim(Format(Date.Now, "HH-mm-ss-dd-MM-yyyy"))
                    query("backup database [" & Replace(databasename, "]", "]]") & "] to disk='" & Replace(ts_pathsaoluu, "'", "''") & "\" & str & ".bak'")
                End If
                frmFlash.Close()
                Application.DoEvents()
            ElseIf mes = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' ts_tenphanmem must be set before Docthongtin, which puts it in the registry subkey name and
    ''' in the licence query. Connection, licence and startup must run in this order because each
    ''' reads globals the previous one sets.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ts_tenphanmem = "Nasco Sama"
        Ketnoidulieu()
        Docthongtin()
        Khoidong()
    End Sub
#Region "Cấu hình kết nối, đọc thông tin, bắt đầu"
    ''' <summary>
    ''' Loads the four connection settings into shared fields. If any is empty, or CheckConnect
    ''' rejects them, the user can open frmCauHinhKetNoi or the process ends. After that dialog
    ''' returns, the settings are not read again here, so the fields keep the values loaded at the
    ''' top.
    ''' </summary>
    Public Sub Ketnoidulieu()
        Dim kn As New ClassKetnoi
        nhanflash = "Kết nối dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        servername = My.Settings.servername
        databasename = My.Settings.databasename
        taikhoankn = My.Settings.usenameconnect
        matkhaukn = My.Settings.pasconect
        If servername = "" Or databasename = "" Or taikhoankn = "" Or matkhaukn = "" Then
            frmFlash.Close()
            Application.DoEvents()
            If MessageBox.Show("Tài khoản kết nối dữ liệu không hợp lệ" & Chr(13) & "Anh (chị có muốn cấu hình lại không?(Y/N))", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim fcauhinh As New frmCauHinhKetNoi
                fcauhinh.ShowDialog()
            Else
                End
            End If
        Else

            ' CheckConnect is tried only when all four settings are non-empty.
            If kn.CheckConnect(servername, databasename, taikhoankn, matkhaukn) = False Then
                frmFlash.Close()
                Application.DoEvents()
                If MessageBox.Show("Tài khoản kết nối dữ liệu không hợp lệ" & Chr(13) & "Anh (chị có muốn cấu hình lại không?(Y/N))", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Dim fcauhinh As New frmCauHinhKetNoi
                    fcauhinh.ShowDialog()
                Else
                    End
                End If
            Else
                frmFlash.Close()
                Application.DoEvents()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the licence stored under a current-user registry subkey whose name ends with
    ''' ts_tenphanmem. A missing key, missing values, or a keyset that does not match
    ''' FunctionUS.Encodes(unkeyset) sends the user to frmKichHoat or ends the process. Otherwise,
    ''' when offline it allows a limited number of offline days, counted in #count. When online it
    ''' takes the date from the web service, fetches the matching tbl_banquyen row, recomputes the
    ''' remaining days in songaysdpm and writes all values back.
    ''' </summary>
    Private Sub Docthongtin()
        Dim kn As New ClassKetnoi
        Dim bg1, bg2, unkeyset, keyset, typeset, datenow, tranglai, idbqset As Object
        Dim khachhang As New wsvnhanai.WebService
        nhanflash = "Đọc thông tin..."
        frmFlash.Show()
        Application.DoEvents()
        ' OpenSubKey returns Nothing when the key is absent. It opens the key writable because
        ' later branches write #count, #datenow and the full value set.
        Dim reg As RegistryKey = Registry.CurrentUser.OpenSubKey("System\CurrentControlSet\Control\Nettransfer\Session" & ts_tenphanmem, True)
        If reg Is Nothing Then
            frmFlash.Close()
            Application.DoEvents()
            ' These values are what Khoidong reads after this method returns, unless frmKichHoat
            ' changes them. With songaysdpm still 0 and loaibq 3, the status bar shows a trial
            ' with zero days in dark red.
            If MsgBox("Phần mềm chưa được đăng ký. Bạn có muốn đăng ký bản quyền hoặc chạy thử không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                idbqset = 0
                idbq = 0
                banquyen = False
                loibanquyen = True
                hetbanquyen = True
                tenkh = ""
                diachikh = ""
                dienthoaikh = ""
                loaibq = 3
                strloibanquyen = "Bản quyền chưa đăng ký"
                unkey = FunctionUS.GetCPUID()
                songaysdpm = 0
                frmKichHoat.ShowDialog()
            Else
                End
            End If
        Else
            ' idbqset keeps the raw registry object for the completeness test below, while idbq
            ' feeds the id filter of the online query.
            idbqset = reg.GetValue("#idbq")
            idbq = reg.GetValue("#idbq")
            If idbq = 0 Then
                idbqset = 0
                idbq = 0
            End If
            bg1 = reg.GetValue("#bg1")
            bg2 = reg.GetValue("#bg2")
            tranglai = reg.GetValue("#count")
            unkeyset = reg.GetValue("#unkeyset")
            keyset = reg.GetValue("#keyset")
            typeset = reg.GetValue("#typeset")
            datenow = reg.GetValue("#datenow")
            tenkh = reg.GetValue("#namesub")
            diachikh = reg.GetValue("#address")
            dienthoaikh = reg.GetValue("#numphone")
            ' Any absent licence value, or a negative #count, is treated as an incomplete licence
            ' and offers re-registration.
            If bg1 = Nothing Or bg2 = Nothing Or tranglai < 0 Or keyset = Nothing Or unkeyset = Nothing Or typeset = Nothing Or datenow = Nothing Or idbqset = Nothing Then
                frmFlash.Close()
                Application.DoEvents()
                If MsgBox("Lỗi bản quyền do thông số bản quyền chưa đầy đủ, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                    songaysdpm = 0
                    strloibanquyen = "Lỗi bản quyền"
                    banquyen = True
                    loibanquyen = True
                    hetbanquyen = True
                    loaibq = 3
                    unkey = FunctionUS.GetCPUID()
                    frmKichHoat.ShowDialog()
                Else
                    End
                End If
            ElseIf keyset <> FunctionUS.Encodes(unkeyset) Then
                frmFlash.Close()
                Application.DoEvents()
                If MsgBox("Bản quyền không hợp lệ, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                    songaysdpm = 0
                    strloibanquyen = "Bản quyền không hợp lệ"
                    loaibq = 3
                    banquyen = True
                    loibanquyen = True
                    hetbanquyen = True
                    unkey = FunctionUS.GetCPUID()
                    frmKichHoat.ShowDialog()
                Else
                    End
                End If
            Else
                Dim datetimeupdate As DateTime
                ' Offline branch: once #count has reached 10, the program refuses to start until
                ' it can go online again.
                If kn.IsConnectionAvailable() = False Then
                    If tranglai >= 10 Then

                        frmFlash.Close()
                        Application.DoEvents()
                        MsgBox("Phần mềm cần kết nối internet để cập nhật")
                        End
                    Else

                        ' bg2 is stored as dd/MM/yyyy by the online branch, so characters 1-2 give
                        ' the day, 4-5 the month and the last four the year.
                        Dim convertlast As Date = New DateTime(Val(Microsoft.VisualBasic.Right(bg2, 4)), Val(Mid(bg2, 4, 2)), Val(Mid(bg2, 1, 2)), 0, 0, 0)
                        strloibanquyen = "Bản quyền cần được cập nhật"
                        ' loaibq still holds its value from before this check at this point,
                        ' because typeset is copied into it only afterwards. Otherwise songaysdpm
                        ' is the days from today to the stored end date, negative once that date
                        ' has passed.
                        If loaibq = 2 Then
                            songaysdpm = 365
                        Else
                            songaysdpm = DateDiff(DateInterval.Day, DateAndTime.Now.Date, convertlast.Date)
                        End If
                        loaibq = typeset
                        banquyen = True
                        loibanquyen = True
                        hetbanquyen = False
                        Dim dateUpdate As String
                        ' Builds today's date as zero-padded dd/MM/yyyy; day 7 of month 3 gives
                        ' 07/03/ followed by the year. Comparing it with #datenow raises #count at
                        ' most once per calendar day. Starting from the 0 an online check writes,
                        ' ten distinct offline days pass before the next start is refused.
                        If DateAndTime.Now.Date.Day < 10 Then
                            If DateAndTime.Now.Date.Month < 10 Then
                                dateUpdate = "0" & DateAndTime.Now.Date.Day & "/0" & DateAndTime.Now.Date.Month & "/" & DateAndTime.Now.Date.Year
                            Else
                                dateUpdate = "0" & DateAndTime.Now.Date.Day & "/" & DateAndTime.Now.Date.Month & "/" & DateAndTime.Now.Date.Year
                            End If
                        Else
                            If DateAndTime.Now.Date.Month < 10 Then
                                dateUpdate = DateAndTime.Now.Date.Day & "/0" & DateAndTime.Now.Date.Month & "/" & DateAndTime.Now.Date.Year
                            Else
                                dateUpdate = DateAndTime.Now.Date.Day & "/" & DateAndTime.Now.Date.Month & "/" & DateAndTime.Now.Date.Year
                            End If
                        End If
                        If datenow <> dateUpdate Then
                            reg.SetValue("#count", tranglai + 1)
                            reg.SetValue("#datenow", dateUpdate)
                        End If
                    End If
                Else
                    ' Online branch: the date comes from the web service instead of the local
                    ' clock and is formatted as dd/MM/yyyy. It is saved as #datenow, so the
                    ' offline day counter compares against the last online date.
                    datetimeupdate = khachhang.GetDateNow
                    If datetimeupdate.Date.Day < 10 Then
                        If datetimeupdate.Date.Month < 10 Then
                            datenow = "0" & datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                        Else
                            datenow = "0" & datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                        End If
                    Else
                        If datetimeupdate.Date.Month < 10 Then
                            datenow = datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                        Else
                            datenow = datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                        End If
                    End If

                    Dim table_banquyen As New DataTable
                    Dim dataview_banquyen As New DataView
                    Dim adapet_banquyen As New SqlDataAdapter
                    ' The row must match the stored id, machine value, key, licence type and
                    ' program name. Text values have quotes doubled and numbers pass through Val.
                    ' top 1 with id descending returns at most one row, read by position below: 0
                    ' id, 2 start, 3 end, 4 and 5 the two keys, 6 type, 7 to 9 customer name,
                    ' address and phone.
                    table_banquyen = khachhang.DocTableBanquyen("select top 1 id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung from tbl_banquyen Group by id, tenphanmem, ngaybd, ngaykt, sodk, sobq, loaibq, tenkh, diachi, dienthoai, hoatdong, handung Having sodk=N'" & Replace(unkeyset, "'", "''") & "' and sobq=N'" & Replace(keyset, "'", "''") & "' and loaibq=" & Val(typeset) & " and tenphanmem=N'" & Replace(ts_tenphanmem, "'", "''") & "' and id=" & Val(idbq) & " order by id Desc")
                    ' No matching row offers re-registration or ends the process.
                    If table_banquyen.Rows.Count <= 0 Then
                        frmFlash.Close()
                        Application.DoEvents()
                        If MsgBox("Không tìm thấy bản quyền phù hợp với phiên bản đang sử dụng, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                            songaysdpm = 0
                            strloibanquyen = "Bản quyền không hợp lệ"
                            loaibq = 3
                            banquyen = True
                            loibanquyen = True
                            hetbanquyen = True
                            unkey = FunctionUS.GetCPUID()
                            frmKichHoat.ShowDialog()
                        Else
                            End
                        End If
                    End If
                    ' Runs at most once because the query returns at most one row.
                    For i As Integer = 0 To table_banquyen.Rows.Count - 1
                        ' The remaining days must be computed before datetimeupdate is overwritten
                        ' on the next line, since it still holds the server date here.
                        songaysdpm = DateDiff(DateInterval.Day, datetimeupdate, table_banquyen.Rows(i).Item(3))
                        ' Start and end dates are stored in the same dd/MM/yyyy form that the
                        ' offline branch parses from bg2.
                        datetimeupdate = table_banquyen.Rows(i).Item(2)
                        If datetimeupdate.Date.Day < 10 Then
                            If datetimeupdate.Date.Month < 10 Then
                                bg1 = "0" & datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            Else
                                bg1 = "0" & datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            End If
                        Else
                            If datetimeupdate.Date.Month < 10 Then
                                bg1 = datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            Else
                                bg1 = datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            End If
                        End If
                        datetimeupdate = table_banquyen.Rows(i).Item(3)
                        If datetimeupdate.Date.Day < 10 Then
                            If datetimeupdate.Date.Month < 10 Then
                                bg2 = "0" & datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            Else
                                bg2 = "0" & datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            End If
                        Else

                            If datetimeupdate.Date.Month < 10 Then
                                bg2 = datetimeupdate.Date.Day & "/0" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            Else
                                bg2 = datetimeupdate.Date.Day & "/" & datetimeupdate.Date.Month & "/" & datetimeupdate.Date.Year
                            End If
                        End If
                        unkey = table_banquyen.Rows(i).Item(4)
                        key = table_banquyen.Rows(i).Item(5)
                        loaibq = table_banquyen.Rows(i).Item(6)
                        ' A successful online check resets the offline day counter to 0.
                        tranglai = 0
                        tenkh = table_banquyen.Rows(i).Item(7)
                        diachikh = table_banquyen.Rows(i).Item(8)
                        dienthoaikh = table_banquyen.Rows(i).Item(9)
                        idbq = table_banquyen.Rows(i).Item(0)
                        idbqset = table_banquyen.Rows(i).Item(0)

                    Next
                    ' Trial licences (3) expire once 0 or fewer days remain. Type 1 has a grace
                    ' period and is refused only at -10 or below, so -9 still passes. Type 2 is
                    ' never refused for its date.
                    If loaibq = 3 Then
                        If songaysdpm <= 0 Then
                            frmFlash.Close()
                            Application.DoEvents()
                            If MsgBox("Bản quyền hết hạn, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                                strloibanquyen = "Bản quyền hết hạn"
                                unkey = FunctionUS.GetCPUID()
                                banquyen = True
                                loibanquyen = True
                                hetbanquyen = True
                                frmKichHoat.ShowDialog()
                            Else
                                End
                            End If
                        End If
                    ElseIf loaibq = 1 Then
                        If songaysdpm <= -10 Then
                            frmFlash.Close()
                            Application.DoEvents()
                            If MsgBox("Bản quyền hết hạn, bạn muốn đăng ký lại không?", MsgBoxStyle.YesNo, "Cảnh báo!") = MsgBoxResult.Yes Then
                                strloibanquyen = "Bản quyền hết hạn"
                                unkey = FunctionUS.GetCPUID()
                                banquyen = True
                                loibanquyen = True
                                hetbanquyen = True
                                frmKichHoat.ShowDialog()
                            Else
                                End
                            End If
                        End If
                    End If
                    ' Writes every value back so the next offline start uses this row's end date,
                    ' keys and a zero counter.
                    reg.SetValue("#idbq", idbqset)
                    reg.SetValue("#bg1", bg1)
                    reg.SetValue("#bg2", bg2)
                    reg.SetValue("#count", tranglai)
                    reg.SetValue("#unkeyset", unkey)
                    reg.SetValue("#keyset", key)
                    reg.SetValue("#typeset", loaibq)
                    reg.SetValue("#datenow", datenow)
                    reg.SetValue("#namesub", tenkh)
                    reg.SetValue("#address", diachikh)
                    reg.SetValue("#numphone", dienthoaikh)
                    strloibanquyen = "Bản quyền hợp lệ"
                    banquyen = True
                    loibanquyen = False
                    hetbanquyen = False
                    frmFlash.Close()
                    Application.DoEvents()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' LoadConfig must run before setFont, which reads the font and background it loads. The status
    ''' bar then shows the licence type and remaining days, coloured by songaysdpm: 0 or less is
    ''' dark red, 1 to 10 red, above 10 green.
    ''' </summary>
    Private Sub Khoidong()
        Dim kn As New ClassKetnoi
        kn.LoadConfig() 'Load thông tin cấu hình font, background, đơn vị kinh doanh
        setFont()
        nhanflash = "Đang khởi động..."
        frmFlash.Show()
        Application.DoEvents()
        ' ts_tendonvi is one of the values LoadConfig loads.
        barTenDonvi.Caption = "Cấp cho: " & ts_tendonvi

        Select Case loaibq
            Case 1
                barLoaibq.Caption = "Bản quyền có thời hạn"
                barHandung.Caption = "Hạn dùng: " & songaysdpm
            Case 2
                barLoaibq.Caption = "Bản quyền không thời hạn"
                barHandung.Caption = "Hạn dùng: Còn hạn"
            Case 3
                barLoaibq.Caption = "Bản dùng thử"
                barHandung.Caption = "Hạn dùng: " & songaysdpm
        End Select
        ' This overrides the flags Docthongtin set. A type 1 licence inside its grace period, for
        ' example songaysdpm -5, starts but is marked expired here. Type 2 keeps its flags even at
        ' 0 or fewer days.
        If songaysdpm <= 0 Then
            barHandung.ItemAppearance.Normal.BackColor = DarkRed
            barHandung.ItemAppearance.Hovered.BackColor = DarkRed
            barHandung.ItemAppearance.Pressed.BackColor = DarkRed
            barHandung.ItemAppearance.Disabled.BackColor = DarkRed
            If loaibq <> 2 Then
                loibanquyen = True
                hetbanquyen = True
            End If
        Else
            ' For example, 7 days left clears both flags and paints the item red; 30 days paints
            ' it green.
            loibanquyen = False
            hetbanquyen = False
            If songaysdpm <= 10 Then
                barHandung.ItemAppearance.Normal.BackColor = Red
                barHandung.ItemAppearance.Hovered.BackColor = Red
                barHandung.ItemAppearance.Pressed.BackColor = Red
                barHandung.ItemAppearance.Disabled.BackColor = Red
            Else
                barHandung.ItemAppearance.Normal.BackColor = Green
                barHandung.ItemAppearance.Hovered.BackColor = Green
                barHandung.ItemAppearance.Pressed.BackColor = Green
                barHandung.ItemAppearance.Disabled.BackColor = Green
            End If
        End If
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region


    ''' <summary>
    ''' Each menu handler from here on creates a fresh form instance and shows it modally. The main
    ''' window is blocked until that form closes, and no state carries over between openings through
    ''' the instance.
    ''' </summary>
    Private Sub barThamso_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barThamso.ItemClick
        Dim caidatthamso As New frmCaiDatThamSo
        caidatthamso.ShowDialog()
    End Sub

    ''' <summary>
    ''' Backups made from this item go through frmSaoLuu, separately from the exit backup in query,
    ''' which always writes to ts_pathsaoluu.
    ''' </summary>
    Private Sub barSaoluu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSaoluu.ItemClick
        Dim saoluu As New frmSaoLuu
        saoluu.ShowDialog()
    End Sub

    Private Sub barPhuchoi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPhuchoi.ItemClick
        Dim phuchoi As New frmPhucHoi
        phuchoi.ShowDialog()
    End Sub

    Private Sub barKhachhang_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barKhachhang.ItemClick
        Dim khachhang As New frmKhachhang
        khachhang.ShowDialog()
    End Sub

    Private Sub barMathang_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barMathang.ItemClick
        Dim mathang As New frmMathang
        mathang.ShowDialog()
    End Sub

    Private Sub barLapphieu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barLapphieu.ItemClick
        Dim lapphieu As New frmPhieubanhang
        lapphieu.ShowDialog()
    End Sub

    Private Sub barThuno_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barThuno.ItemClick
        Dim thuno As New frmPhieuthuNo
        thuno.ShowDialog()
    End Sub

    Private Sub barNoquahan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barNoquahan.ItemClick
        Dim noquahan As New frmTamtinhLai
        noquahan.ShowDialog()
    End Sub

    Private Sub barPhieuhoi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPhieuhoi.ItemClick
        Dim phieuhoi As New frmPhieuhoiNo
        phieuhoi.ShowDialog()
    End Sub

    Private Sub barDonglai_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDonglai.ItemClick
        Dim phieugiaodich As New frmPhieuGiaodich
        phieugiaodich.ShowDialog()
    End Sub

    Private Sub barTKBanhang_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barTKBanhang.ItemClick
        Dim thongkebanhang As New frmThongkeBanhang
        thongkebanhang.ShowDialog()
    End Sub

    Private Sub barTKCongno_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barTKCongno.ItemClick
        Dim thongkecongno As New frmThongkeCongno
        thongkecongno.ShowDialog()
    End Sub

    Private Sub barTangpham_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barTangpham.ItemClick
        Dim tangpham As New frmTangpham
        tangpham.ShowDialog()
    End Sub

    Private Sub barPhieutangpham_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPhieutangpham.ItemClick
        Dim phieutangpham As New frmPhieutangpham
        phieutangpham.ShowDialog()
    End Sub
End Class
