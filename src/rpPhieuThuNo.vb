' Fills the report's logo box with the image at a file path just before the report prints.
Imports DevExpress.XtraReports.UI
Imports System.IO

Public Class rpPhieuThuNo
    Private Sub rpPhieuThuNo_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' An empty path or a missing file leaves the logo box as it was.
        If ts_pathlogo <> "" Then
            If File.Exists(ts_pathlogo) Then
                pLogo.Image = Image.FromFile(ts_pathlogo)
            End If
        End If
    End Sub


End Class
