Imports System.Data.SqlClient

''' <summary>
''' Starts the program once against the test database (so the tests begin behind its licence check),
''' empties its tables for each test, and reads rows back for the assertions.
''' </summary>
Public Module Db
    Public ReadOnly Kn As New ClassKetnoi

    Public Sub Fresh()
        If connectstring Is Nothing Then
            ' The settings find the program's configuration through the entry assembly, as at the
            ' program's start: this assembly (its .config is src/app.config) becomes the entry.
            If Reflection.Assembly.GetEntryAssembly() Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(GetType(Db).Assembly.Location)
            ' Every test begins behind the licence check: the program starts as it does for a user
            ' (its settings, the connection test, the licence check answered as a trial), then its
            ' main window is closed without a backup.
            Dim settings = Zalvavia.My.MySettings.Default
            settings.servername = Setting("ZALVAVIA_SERVER", "127.0.0.1")
            settings.databasename = Setting("ZALVAVIA_TEST_DB", "ZalvaviaTest")
            settings.usenameconnect = Setting("ZALVAVIA_LOGIN", "sa")
            settings.pasconect = Setting("ZALVAVIA_PASSWORD", "sa")
            Ui.WhenShown(Of frmKichHoat)(Sub(k) k.Close())
            Ui.Run(Sub()
                       Dim main = Zalvavia.My.MyProject.Forms.frmMain
                       main.Show()
                       Ui.Answer(DialogResult.No)
                       main.Close()
                   End Sub)
            Assert.Equal("Bản quyền chưa đăng ký", strloibanquyen)
        End If
        For Each r As DataRow In Rows("select table_name from information_schema.tables where table_schema='dbo' and table_type='BASE TABLE'").Rows
            Kn.ExeCuteNonquery("delete from dbo." & CStr(r(0)))
        Next
        Ui.Reset()
    End Sub

    ''' <summary>The entry point Fresh executes; it does nothing.</summary>
    Public Sub Main()
    End Sub

    Public Function Setting(ByVal name As String, ByVal fallback As String) As String
        Dim v = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(v), fallback, v)
    End Function

    Public Function Rows(ByVal sql As String) As DataTable
        Dim t As New DataTable
        Using da As New SqlDataAdapter(sql, connectstring)
            da.Fill(t)
        End Using
        Return t
    End Function

    Public Function Scalar(ByVal sql As String) As Object
        Dim t = Rows(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Public Sub Exec(ByVal sql As String)
        Kn.ExeCuteNonquery(sql)
    End Sub
End Module
