Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

''' <summary>
''' Provisional interest on the open loan vouchers, up to a chosen date at a rate in % per 30 days,
''' worked out as frmPhieuGiaodich.Tinhno does. It only reads.
''' </summary>
Public Class frmTamtinhLai
    ''' <summary>
    ''' Replaced with a fresh table on each load, so the computed columns are added exactly once per
    ''' table.
    ''' </summary>
    Dim dt_table As New DataTable
    ''' <summary>
    ''' Code held when the box gained focus. The Leave handler looks up only a code that differs
    ''' from it.
    ''' </summary>
    Dim makhcu As String

    Private Sub LoadLai()
        ' Returns before the splash is shown, so nothing is left open.
        If dNgay.Text = "" Then
            MsgBox("Chưa có ngày tính lãi")
            dNgay.Focus()
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim dieukien As String = ""
        ' @makh is bound every time, but the query uses it only when this condition is appended.
        If txtMakhT.Text <> "" Then
            dieukien = " and p.makh = @makh"
        End If
        ' Gốc còn nợ is the loan less the principal repaid, as frmPhieuGiaodich.LoadNogoc computes it.
        Dim Query As String = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.tienhoi AS [Tiền hỏi], p.tienhoi - COALESCE(SUM(g.tragoc), 0) AS [Gốc còn nợ], p.ngaytinhlai AS [Ngày tính lãi], p.nolai AS [Nợ lãi] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh LEFT JOIN dbo.tbl_giaodichtienhoi AS g ON g.sophieuhoi = p.sophieu WHERE p.trangthai = 0" & dieukien & " GROUP BY p.sophieu, p.ngaylap, kh.makh, kh.tenkh, p.tienhoi, p.ngaytinhlai, p.nolai ORDER BY [Ngày lập]"
        Dim da As New SqlDataAdapter(Query, connectstring)
        da.SelectCommand.Parameters.AddWithValue("@makh", txtMakhT.Text)
        ' The two computed columns are added after Fill, so they become columns 8 and 9 after the
        ' eight query columns, which is why the format loop runs to 9.
        dt_table = New DataTable("tbl_phieuhoi")
        da.Fill(dt_table)
        dt_table.Columns.Add("Lãi tạm tính", GetType(Double))
        dt_table.Columns.Add("Tổng lãi", GetType(Double))
        ' The same formula as Tinhno: principal × rate/100/30 × days from ngaytinhlai, both ends counted.
        For Each r As DataRow In dt_table.Rows
            ' Example: principal 10,000,000 at rate 3 gives 0.001 per day. From ngaytinhlai 01/03
            ' to 10/03, DateDiff is 9, plus 1 makes 10 days, so 100,000. The day before
            ' ngaytinhlai gives 0 days. Rate 0 gives 0.
            r("Lãi tạm tính") = r("Gốc còn nợ") * (txtLaisuat.EditValue / 100 / 30) * (DateDiff(DateInterval.Day, CDate(r("Ngày tính lãi")), CDate(dNgay.EditValue)) + 1)
            ' Interest already owed on the voucher plus the provisional amount up to the chosen
            ' date.
            r("Tổng lãi") = r("Nợ lãi") + r("Lãi tạm tính")
        Next
        gv1.DataSource = New DataView(dt_table)
        ' By position, 4 is tiền hỏi, 5 remaining principal, 7 owed interest, 8 provisional
        ' interest and 9 total. These are formatted as numbers and summed, while 6 is the interest
        ' start date.
        For i = 0 To 9
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
            GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
            If i >= 4 And i <> 6 Then
                GridView1.Columns(i).DisplayFormat.FormatString = "n0"
                GridView1.Columns(i).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns(i).SummaryItem.DisplayFormat = "{0:n0}"
            End If
        Next
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(6).DisplayFormat.FormatString = "dd/MM/yyyy"
        ' The code column is hidden; only the customer name shows.
        GridView1.Columns(2).Visible = False
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmTamtinhLai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            For Each c As Control In PanelControl1.Controls
                c.Font = ts_myFont
            Next
        End If
        ' The first load uses today and rate 0, so provisional interest starts at 0 and the total
        ' equals the owed interest.
        dNgay.EditValue = Now.Date
        txtLaisuat.EditValue = 0
        LoadLai()
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadLai()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub txtMakhT_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.Enter
        makhcu = txtMakhT.Text
        ' Cleared so KeyDown reads only a code the picker has just chosen.
        maloaichon = ""
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the customer picker; an empty code means all customers.
    ''' </summary>
    Private Sub txtMakhT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMakhT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMakhT.Text = "" Then
                ' The picker's chosen code and name are read back from maloaichon and tenloaichon.
                bienchonloai = "dukienlai"
                Dim fkh As New frmKhachhang
                fkh.StartPosition = FormStartPosition.CenterScreen
                fkh.ShowDialog()
                txtMakhT.Text = maloaichon
                txtTenKHT.Text = tenloaichon
            End If
            cmdXem.Focus()
        End If
    End Sub

    Private Sub txtMakhT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.Leave
        ' Skips the lookup when the code was left unchanged or emptied. An empty code lists every
        ' customer.
        If txtMakhT.Text <> "" And txtMakhT.Text <> makhcu Then
            Dim kn As New ClassKetnoi
            Dim t As DataTable = kn.ChaySql("SELECT makh, tenkh FROM dbo.tbl_khachhang where makh=@p0", txtMakhT.Text)
            If t.Rows.Count > 0 Then
                ' Stores the code as found in tbl_khachhang along with its name.
                txtMakhT.Text = t.Rows(0)(0)
                txtTenKHT.Text = t.Rows(0)(1)
            Else
                MsgBox("Không tìm thấy khách hàng có mã số: " & txtMakhT.Text)
                txtMakhT.Text = ""
                txtMakhT.Focus()
            End If
        End If
    End Sub

    Private Sub txtMakhT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.TextChanged
        ' Clearing the code also clears the shown name, so the filter reads as all customers.
        If txtMakhT.Text = "" Then
            txtTenKHT.Text = ""
        End If
    End Sub
End Class
