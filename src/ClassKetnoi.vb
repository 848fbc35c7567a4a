' Wraps SQL Server access and a few formatting helpers for a desktop application. ReadConnect
' loads server, database, login and password from a text file beside the executable into shared
' fields of ModuleBien. CheckConnect builds ModuleBien.connectstring from such values and
' test-opens it. GetConnect, GetTable, ChaySql, ExeCuteNonquery, ExeCuteScalar and ExeCuteReader
' all build their connections from that shared string, so it must be set first. The NextId methods
' read the highest existing key through ExeCuteReader and format the next one, and LoadConfig
' fills further shared settings from a configuration table while a splash form is shown.
Imports System.IO
Imports DevExpress.XtraEditors
Public Class ClassKetnoi


    ''' <summary>
    ''' Returns True only if a request to the fixed service address gets a response; any exception,
    ''' such as an unreachable host, a timeout or an HTTP error status, yields False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim objUrl As New System.Uri("http://www.software-vendor.example/WebService.asmx")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objWebResp As System.Net.WebResponse
        Try
            objWebResp = objWebReq.GetResponse
            objWebResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try
    End Function

    Public Function ReadConnect() As Boolean
        ' ReadAllLines throws if the file is missing, and nothing here catches that.
        Dim lines() As String = IO.File.ReadAllLines(Application.StartupPath & "\connect.txt")
        ' The file must hold exactly four lines: server, database, login, password. Any other
        ' count, including one extra blank line, returns False and leaves the shared fields
        ' unchanged.
        If lines.Length <> 4 Then
            ReadConnect = False
            Exit Function
        End If
        ModuleBien.servername = lines(0)
        ModuleBien.databasename = lines(1)
        ModuleBien.taikhoankn = lines(2)
        ModuleBien.matkhaukn = lines(3)
        Return True
    End Function

    ''' <summary>
    ''' Counts spaces by repeatedly cutting the string after the next one. The result starts at 0,
    ''' so "a b  c" gives 3 and an empty string gives 0.
    ''' </summary>
    Public Function ReadSpace(ByVal s As String) As Integer
        Dim i As Integer
        Dim lensstring As String = s
        While (lensstring.Length > 0)
            i = InStr(lensstring, " ")
            If i > 0 Then
                lensstring = Mid(lensstring, i + 1)
                ReadSpace = ReadSpace + 1
            Else
                lensstring = ""
            End If
        End While
    End Function

    Public Function CheckConnect(ByVal svname As String, ByVal dtbasename As String, ByVal us As String, ByVal pas As String) As Boolean
        Dim cn As SqlClient.SqlConnection
        Try
            ' The shared string is assigned before Open, so even a failed check leaves
            ' connectstring holding these values.
            ModuleBien.connectstring = "Data Source=" + svname + ";Initial Catalog=" + dtbasename + ";Max Pool Size=1000;Min Pool Size=10;User ID=" + us + ";Password=" + pas + ""
            cn = New SqlClient.SqlConnection(ModuleBien.connectstring)
            ' A failing Open, for example a bad server or login, is caught and returns False; the
            ' connection is disposed only on success.
            cn.Open()
            CheckConnect = True
            cn.Dispose()
        Catch
            CheckConnect = False
        End Try
    End Function
    ''' <summary>
    ''' Returns an unopened connection; the caller opens it, or lets an adapter's Fill do so, and is
    ''' responsible for closing it.
    ''' </summary>
    Public Function GetConnect() As SqlClient.SqlConnection
        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(ModuleBien.connectstring)
        GetConnect = cn
    End Function
    Public Function GetTable(ByVal sql As String) As DataTable
        Dim cn As SqlClient.SqlConnection
        Dim daf As SqlClient.SqlDataAdapter
        Dim dtf As DataTable
        cn = GetConnect()
        daf = New SqlClient.SqlDataAdapter(sql, cn)
        dtf = New DataTable
        ' Fill opens the closed connection for the duration of the query and closes it again
        ' afterwards.
        daf.Fill(dtf)
        cn.Close()
        GetTable = dtf
    End Function
    ''' <summary>
    ''' Runs sql with the values as parameters @p0, @p1, ... and returns the rows it selects.
    ''' </summary>
    Public Function ChaySql(ByVal sql As String, ByVal ParamArray p() As Object) As DataTable
        ' The adapter gets the connection string, not a connection, so it manages its own. Values
        ' bind by position: ChaySql("... where a=@p0 and b=@p1", x, y). AddWithValue takes each
        ' SQL type from the value's .NET type.
        Dim da As New SqlClient.SqlDataAdapter(sql, ModuleBien.connectstring)
        For i As Integer = 0 To p.Length - 1
            da.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
        Next
        ChaySql = New DataTable
        da.Fill(ChaySql)
    End Function


    Public Sub ExeCuteNonquery(ByVal sql As String)
        Dim cn As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand

        cn = GetConnect()
        cn.Open()
        cmd = New SqlClient.SqlCommand(sql, cn)
        ' The Finally disposes the command and connection even when the statement throws; the
        ' exception still reaches the caller.
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
            cn.Dispose()
        End Try
    End Sub
    Public Function ExeCuteScalar(ByVal sql As String) As String
        Dim cn As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim s As String
        cn = GetConnect()
        cn.Open()
        cmd = New SqlClient.SqlCommand(sql, cn)
        Try
            ' Convert.ToString gives "" for a database null, where CStr would throw.
            s = Convert.ToString(cmd.ExecuteScalar)
        Finally
            cmd.Dispose()
            cn.Dispose()
        End Try
        ExeCuteScalar = s
    End Function
    ''' <summary>
    ''' The connection stays open while the caller reads. CloseConnection makes closing the returned
    ''' reader also close the connection, so callers must Close it, as the NextId methods and
    ''' LoadConfig do.
    ''' </summary>
    Public Function ExeCuteReader(ByVal sql As String) As SqlClient.SqlDataReader
        Dim cn As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim rd As SqlClient.SqlDataReader
        cn = GetConnect()
        cn.Open()
        cmd = New SqlClient.SqlCommand(sql, cn)
        rd = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        cmd.Dispose()
        ExeCuteReader = rd
    End Function
    Public Function NextId(ByVal tb As String, ByVal id As String, ByVal lennum As Integer) As String
        Dim rd As SqlClient.SqlDataReader
        Dim r As Integer, i As Integer, s As String, sco As String
        Dim sss As String

        ' Takes the largest integer that dbo.TachSoTuChuoi yields for the column expression id in
        ' table tb.
        sss = "select top 1 CONVERT(int,dbo.TachSoTuChuoi (" + id + ")) as ID from dbo." + tb + " order by ID desc"
        rd = ExeCuteReader(sss)
        If rd.Read Then
            r = CInt(rd.GetValue(0))
        Else
            r = 0
        End If
        rd.Close()


        ' This query orders by its own result, so the prefix is the greatest TachChuoiTuSo value
        ' in the table, not necessarily one from the row used above.
        sss = "select top 1 dbo.TachChuoiTuSo (" + id + ") as ID from dbo." + tb + " order by ID desc"
        Dim rdd As SqlClient.SqlDataReader
        rdd = ExeCuteReader(sss)
        If rdd.Read Then
            ' GetString throws on a database null.
            If rdd.GetString(0) = "" Then
                sco = ""
            Else
                sco = rdd.GetString(0)
            End If
        Else
            sco = ""
        End If
        rdd.Close()

        r = r + 1
        s = ""
        ' Str puts a leading space before positive numbers, hence Trim. With a top value of 41,
        ' prefix "HD" and lennum 6, r becomes 42 and 6-2-2 = 2 zeros are added, giving "HD0042".
        ' If the prefix and digits already exceed lennum, no padding is added.
        For i = 1 To lennum - Len(Trim(Str(r))) - Len(Trim(sco))
            s = s + "0"
        Next
        s = sco & s & Trim(Str(r))
        NextId = s
    End Function
    Public Function NextIdN(ByVal tb As String, ByVal id As String, ByVal lennum As Integer) As String
        Dim rd As SqlClient.SqlDataReader
        Dim r As Integer, i As Integer, s As String
        Dim sss As String

        ' Same lookup as NextId, but with TachSoTuChuoiN and no prefix query.
        sss = "select top 1 CONVERT(int,dbo.TachSoTuChuoiN (" + id + ")) as ID from dbo." + tb + " order by ID desc"
        rd = ExeCuteReader(sss)
        If rd.Read Then
            r = CInt(rd.GetValue(0))
        Else
            r = 0
        End If
        rd.Close()

        r = r + 1
        s = ""
        For i = 1 To lennum - Len(Trim(Str(r)))
            s = s + "0"
        Next
        ' The number is zero-padded to lennum digits and preceded by the last two digits of the
        ' current year. For example, 41 with lennum 4 gives those two digits followed by "0042".
        s = Right(CStr(DateTime.Now.Year), 2) & s & Trim(Str(r))
        NextIdN = s
    End Function
    Public Function NextIdNum(ByVal tb As String, ByVal id As String) As Integer
        Dim rd As SqlClient.SqlDataReader
        Dim sss As String

        ' Reads the highest value of column id; an empty table gives 1.
        sss = "select top 1 " + id + " from " + tb + " order by " + id + " desc"
        rd = ExeCuteReader(sss)
        If rd.Read Then
            ' The late-bound addition relies on the column holding a number.
            NextIdNum = rd.GetValue(0) + 1
        Else
            NextIdNum = 1
        End If
        rd.Close()
    End Function
    ''' <summary>
    ''' Builds month/day/year with two-digit month and day, independent of the current culture.
    ''' Month 3 and day 5 give "03/05/" followed by the unpadded year.
    ''' </summary>
    Public Function FortmatNgayMMDDYY(ByVal d As Date) As String
        Dim day, month, year As String
        If d.Day < 10 Then
            day = "0" & d.Day
        Else
            day = d.Day.ToString
        End If
        If d.Month < 10 Then
            month = "0" & d.Month
        Else
            month = d.Month.ToString
        End If
        year = d.Year
        FortmatNgayMMDDYY = month & "/" & day & "/" & year
    End Function
    ''' <summary>
    ''' Same date layout, followed by a 24-hour time with two-digit hour, minute and second.
    ''' </summary>
    Public Function FortmatNgayMMDDYYHHMMSS(ByVal d As Date) As String
        Dim day, month, year, hour, minute, second As String
        If d.Day < 10 Then
            day = "0" & d.Day
        Else
            day = d.Day.ToString
        End If
        If d.Month < 10 Then
            month = "0" & d.Month
        Else
            month = d.Month.ToString
        End If
        year = d.Year
        If d.Hour < 10 Then
            hour = "0" & d.Hour
        Else
            hour = d.Hour.ToString
        End If
        If d.Minute < 10 Then
            minute = "0" & d.Minute
        Else
            minute = d.Minute.ToString
        End If
        If d.Second < 10 Then
            second = "0" & d.Second
        Else
            second = d.Second.ToString
        End If
        FortmatNgayMMDDYYHHMMSS = month & "/" & day & "/" & year & " " & hour & ":" & minute & ":" & second
    End Function

    Public Sub LoadConfig()
        ModuleBien.nhanflash = "Đọc tham số"
        ' DoEvents lets the splash form paint before the blocking query runs on the same thread.
        My.Forms.frmFlash.Show()
        Application.DoEvents()

        Dim rd As SqlClient.SqlDataReader
        Dim sss As String

        sss = "select * from tbl_confighethong"
        rd = ExeCuteReader(sss)
        ' Reads the first row by column position 0 to 14, so the table's column order must match
        ' these assignments. A null text column makes GetString throw, and with no rows the
        ' settings stay unchanged.
        If rd.Read Then
            ModuleBien.ts_tendonvi = rd.GetString(0)
            ModuleBien.ts_diachidonvi = rd.GetString(1)
            ModuleBien.ts_dienthoaidv = rd.GetString(2)
            ModuleBien.ts_diadanh = rd.GetString(3)
            ModuleBien.ts_mstdv = rd.GetString(4)
            ModuleBien.ts_stkdv = rd.GetString(5)
            ModuleBien.ts_chutk = rd.GetString(6)
            ModuleBien.ts_tennganhang = rd.GetString(7)
            ModuleBien.ts_pathbackground = rd.GetString(8)
            ModuleBien.ts_fontName = rd.GetString(9)
            ModuleBien.ts_fontsize = rd.GetValue(10)
            ModuleBien.ts_fontNamerp = rd.GetString(11)
            ModuleBien.ts_fontsizerp = rd.GetValue(12)
            ModuleBien.ts_pathlogo = rd.GetString(13)
            ModuleBien.ts_pathsaoluu = rd.GetString(14)

            ' In VB, comparing a string with Nothing treats Nothing as "", so a font is built only
            ' when the name is non-empty.
            If (ModuleBien.ts_fontName <> Nothing) Then
                ModuleBien.ts_myFont = New System.Drawing.Font(ModuleBien.ts_fontName, ModuleBien.ts_fontsize, System.Drawing.FontStyle.Regular)
            End If
            If (ModuleBien.ts_fontNamerp <> Nothing) Then
                ModuleBien.ts_myFontrp = New System.Drawing.Font(ModuleBien.ts_fontNamerp, ModuleBien.ts_fontsizerp, System.Drawing.FontStyle.Regular)
            End If
        End If
        rd.Close()

        My.Forms.frmFlash.Close()
        Application.DoEvents()
    End Sub

End Class
