Imports System.Data.SqlClient

''' <summary>
''' Connects the way the program does (the ModuleBien values and ClassKetnoi.CheckConnect) to the
''' test database, empties its tables for each test, and reads rows back for the assertions.
''' </summary>
Public Module Db
    Public ReadOnly Kn As New ClassKetnoi

    Public Sub Fresh()
        Ui.Reset()
        If connectstring Is Nothing Then
            servername = Setting("ZALVAVIA_SERVER", "127.0.0.1")
            databasename = Setting("ZALVAVIA_TEST_DB", "ZalvaviaTest")
            taikhoankn = Setting("ZALVAVIA_LOGIN", "sa")
            matkhaukn = Setting("ZALVAVIA_PASSWORD", "sa")
            Assert.True(Kn.CheckConnect(servername, databasename, taikhoankn, matkhaukn), "CheckConnect failed")
        End If
        For Each r As DataRow In Rows("select table_name from information_schema.tables where table_schema='dbo' and table_type='BASE TABLE'").Rows
            Kn.ExeCuteNonquery("delete from dbo." & CStr(r(0)))
        Next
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
