Imports DevExpress.XtraReports.UI
Imports System.IO

Public Class rpPhieuThuLai
    Private Sub rpPhieuThuLai_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                ' The logo is read from ts_pathlogo just before printing. A blank path or absent
                ' file keeps the designed picture.
                pLogo.Image = Image.FromFile(ts_pathlogo)
            End If
        End If
    End Sub

End Class
