' Stand-in for the licence web service's proxy (service reference wsvnhanai), which frmMain.Docthongtin
' reaches only when ClassKetnoi.IsConnectionAvailable answers, and frmKichHoat asks on "activate".
' It always refuses: it gives no date and no licence.
Namespace wsvnhanai
    Public Class WebService
        ''' <summary>No date: Date's default value.</summary>
        Public Function GetDateNow() As Date
            Return Nothing
        End Function

        ''' <summary>No licence: the query gets an empty table, which Docthongtin handles as "no licence found".</summary>
        Public Function DocTableBanquyen(ByVal sql As String) As DataTable
            Return New DataTable("tbl_banquyen")
        End Function
    End Class
End Namespace
