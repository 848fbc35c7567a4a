''' <summary>
''' The program's shared state: connection settings, the picker hand-over, the system parameters
''' read from tbl_confighethong, and the licence state.
''' </summary>
Public Module ModuleBien
    ' Connection settings and the connection string ClassKetnoi.CheckConnect builds from them.
    Public servername, databasename, taikhoankn, matkhaukn As String
    Public connectstring As String
    ' Text frmFlash shows.
    Public nhanflash As String
    ' Picker mode: the caller's tag, and the code and name the picked row hands back.
    Public bienchonloai As String = ""
    Public maloaichon, tenloaichon As String
    ' System parameters (tbl_confighethong).
    Public ts_tendonvi, ts_diachidonvi, ts_dienthoaidv, ts_diadanh, ts_mstdv, ts_stkdv, ts_chutk, ts_tennganhang As String
    Public ts_pathbackground, ts_fontName, ts_fontNamerp, ts_pathlogo, ts_pathsaoluu As String
    Public ts_fontsize, ts_fontsizerp As Single
    Public ts_myFont, ts_myFontrp As Font
    Public ts_tenphanmem As String
    ' Licence state.
    Public banquyen, loibanquyen, hetbanquyen, dongformlogin As Boolean
    Public strloibanquyen As String
    Public idbq, loaibq, songaysdpm As Integer
    Public unkey, key, tenkh, diachikh, dienthoaikh As String
End Module
